Imports TelvaRen.modObj
Imports TelvaRen.modCon
Imports System.Data.SqlClient
Imports System.Resources
Imports System.Drawing.Imaging
Imports System.Math
Partial Public Class frmnewDiscountBill
    Inherits System.Windows.Forms.Form

#Region "Variable Declaration"

#End Region

#Region " Function For Generate Bill Series"
    ''' <summary>
    ''' Assigns card forms to the current grid row (rw) when its column 15 is "Y". It marks the
    ''' first Qty unissued M_FormGeneration rows for the seller and product, in FormNo order, with
    ''' the bill number, customer and seller, then records them in TrnFormGeneration. The LId and
    ''' GroupId pair picks the branch. Most branches then copy the result to the remote
    ''' FormGeneration table over the web connection. When no branch matches, nothing is written.
    ''' </summary>
    Private Function GenerateSeries(ByVal ProdCode As String)

        Dim dt As New DataTable
        Dim ds As New DataSet
        Dim sql As String
        ' Quotes are doubled so each value can be placed inside SQL string literals, and a Nothing
        ' text box is treated as empty. Qty goes in unquoted as a number.
        Dim CustId As String = If(txtCustId.Text, "").Replace("'", "''")
        Dim PCode As String = (ProdCode & "").Replace("'", "''")
        Dim SCode As String = (SoldCode & "").Replace("'", "''")
        Dim BNo As String = (BillNo & "").Replace("'", "''")

        If dtInward.Cell(rw, 15).Text = "Y" Then
            If LId = 2 And GroupId = 7 Then

                ' This batch runs inside one named transaction. It sets ActiveStatus "Y" and
                ' Uploaded "N", replaces this invoice's TrnFormGeneration rows with copies of the
                ' forms now carrying the bill number, and commits. For example, with Qty 3 the
                ' three lowest matching FormNo values are taken.
                sql = "DECLARE @TranName VARCHAR(20);SELECT @TranName = 'MyTransaction';BEGIN TRANSACTION @TranName;Update M_FormGeneration Set ChallanNo='" & BNo & "',LastModified='Y',FCode='" & CustId & "',SoldBy='" & SCode & "',ActiveStatus='Y',Remarks='Bill Issued To" & CustId & "',Uploaded='N' where FormNo in(Select Top " & Qty & " FormNo from M_FormGeneration where GeneratedBy='Y' and Fcode='" + SCode + "' and ActiveStatus='N' and ProdId='" & PCode & "' Order By FormNo);Delete from TrnFormGeneration where InvoiceNo in('" & BNo & "');Insert Into TrnFormGeneration(FormNo,InvoiceNo,FCode,SoldBy,Remarks,RecTimeStamp) (Select FormNo,ChallanNo,FCode,SoldBy,'' as Remarks,GetDate() as RecTimeStamp from M_Formgeneration where ChallanNo='" & BNo & "')COMMIT TRANSACTION MyTransaction"
                MyWs.FireQuery(sql, DsnName, UserName, Passw)

                ' OpenRowSet runs the inner query on the remote server, and its results update
                ' FormGeneration rows with the same FormNo. The inner query sits inside a quoted
                ' literal, so each value is doubled again. For example, O'X becomes O''X in PCode
                ' and O''''X in the text, which reads back as O'X once both literals are parsed.
                ' Only rows with ActiveStatus "Y", Uploaded "N", this ChallanNo, a numeric FCode
                ' and a product listed in M_ActiveCardProduct are copied.
                sql = "Update FormGeneration Set ChallanNo=a.ChallanNo ,LastModifiedBy='Y',DepoCode=a.FCode,PucCode=a.SoldBy,ActiveStatus=a.ActiveStatus from OpenRowSet('SQLOLEDB','203.0.113.10';'" & UserName & "';'" & Passw & "','Select FormNo,ChallanNo,ActiveStatus,FCode,SoldBy from SobmOnline..M_FormGeneration where FormNo in(Select Top " & Qty & " FormNo from SobmOnline..M_FormGeneration where ActiveStatus=''Y'' and ProdId=''" & PCode.Replace("'", "''") & "'' and SoldBy=''" + SCode.Replace("'", "''") + "'' and Uploaded=''N'' and ChallanNo=''" & BNo.Replace("'", "''") & "'' and IsNumeric(FCode)=1 and ProdId in(Select ProdId from SobmOnline..M_ActiveCardProduct))') as a,FormGeneration as b where a.FormNo=b.FormNo"
                MyWs.FireQuery(sql, WebDsnName, WebUserName, WebPassw)
            ElseIf LId = 3 And GroupId = 7 Then

                ' Same as the LId 2 branch, except that Uploaded is left unchanged.
                sql = "DECLARE @TranName VARCHAR(20);SELECT @TranName = 'MyTransaction';BEGIN TRANSACTION @TranName;Update M_FormGeneration Set ChallanNo='" & BNo & "',LastModified='Y',FCode='" & CustId & "',SoldBy='" & SCode & "',ActiveStatus='Y',Remarks='Bill Issued To" & CustId & "'where FormNo in(Select Top " & Qty & " FormNo from M_FormGeneration where GeneratedBy='Y' and Fcode='" + SCode + "' and ActiveStatus='N' and ProdId='" & PCode & "' Order By FormNo);Delete from TrnFormGeneration where InvoiceNo in('" & BNo & "');Insert Into TrnFormGeneration(FormNo,InvoiceNo,FCode,SoldBy,Remarks,RecTimeStamp) (Select FormNo,ChallanNo,FCode,SoldBy,'' as Remarks,GetDate() as RecTimeStamp from M_Formgeneration where ChallanNo='" & BNo & "')COMMIT TRANSACTION MyTransaction"
                MyWs.FireQuery(sql, DsnName, UserName, Passw)
                sql = "Update FormGeneration Set ChallanNo=a.ChallanNo ,LastModifiedBy='Y',DepoCode=a.FCode,PucCode=a.SoldBy,ActiveStatus=a.ActiveStatus from OpenRowSet('SQLOLEDB','203.0.113.10';'" & UserName & "';'" & Passw & "','Select FormNo,ChallanNo,ActiveStatus,FCode,SoldBy from SobmOnline..M_FormGeneration where FormNo in(Select Top " & Qty & " FormNo from SobmOnline..M_FormGeneration where ActiveStatus=''Y'' and ProdId=''" & PCode.Replace("'", "''") & "'' and SoldBy=''" + SCode.Replace("'", "''") + "'' and Uploaded=''N'' and ChallanNo=''" & BNo.Replace("'", "''") & "'' and IsNumeric(FCode)=1 and ProdId in(Select ProdId from SobmOnline..M_ActiveCardProduct))') as a,FormGeneration as b where a.FormNo=b.FormNo"
                MyWs.FireQuery(sql, WebDsnName, WebUserName, WebPassw)
            ElseIf LId = 4 And GroupId <> 6 And GroupId <> 7 Then

                ' For LId 4 outside groups 6 and 7, the forms get the bill number but keep
                ' ActiveStatus "N", and nothing is sent to the remote table.
                sql = "DECLARE @TranName VARCHAR(20);SELECT @TranName = 'MyTransaction';BEGIN TRANSACTION @TranName;Update M_FormGeneration Set ChallanNo='" & BNo & "',LastModified='Y',Fcode='" & CustId & "',SoldBy='" & SCode & "',ActiveStatus='N',Remarks='Bill Issued To" & CustId & "'where FormNo in(Select Top " & Qty & " FormNo from M_FormGeneration where GeneratedBy='Y' and Fcode='" + SCode + "' and ActiveStatus='N' and ProdId='" & PCode & "' Order By FormNo);Delete from TrnFormGeneration where InvoiceNo in('" & BNo & "');Insert Into TrnFormGeneration(FormNo,InvoiceNo,FCode,SoldBy,Remarks,RecTimeStamp) (Select FormNo,ChallanNo,FCode,SoldBy,'' as Remarks,GetDate() as RecTimeStamp from M_Formgeneration where ChallanNo='" & BNo & "')COMMIT TRANSACTION MyTransaction"
                MyWs.FireQuery(sql, DsnName, UserName, Passw)
            ElseIf LId = 4 And GroupId = 7 Then

                ' Unlike the LId 2 and 3 branches, this batch inserts into TrnFormGeneration
                ' without first deleting rows for the invoice.
                sql = "DECLARE @TranName VARCHAR(20);SELECT @TranName = 'MyTransaction';BEGIN TRANSACTION @TranName;Update M_FormGeneration Set ChallanNo='" & BNo & "',LastModified='Y',Fcode='" & CustId & "',SoldBy='" & SCode & "',ActiveStatus='Y',Remarks='Bill Issued To" & CustId & "'where FormNo in(Select Top " & Qty & " FormNo from M_FormGeneration where GeneratedBy='Y' and Fcode='" + SCode + "' and ActiveStatus='N' and ProdId='" & PCode & "' Order By FormNo);Insert Into TrnFormGeneration(FormNo,InvoiceNo,FCode,SoldBy,Remarks,RecTimeStamp) (Select FormNo,ChallanNo,FCode,SoldBy,'' as Remarks,GetDate() as RecTimeStamp from M_Formgeneration where ChallanNo='" & BNo & "')COMMIT TRANSACTION MyTransaction"
                MyWs.FireQuery(sql, DsnName, UserName, Passw)
                sql = "Update FormGeneration Set ChallanNo=a.ChallanNo ,LastModifiedBy='Y',DepoCode=a.FCode,PucCode=a.SoldBy,ActiveStatus=a.ActiveStatus from OpenRowSet('SQLOLEDB','203.0.113.10';'" & UserName & "';'" & Passw & "','Select FormNo,ChallanNo,ActiveStatus,FCode,SoldBy from SobmOnline..M_FormGeneration where FormNo in(Select Top " & Qty & " FormNo from SobmOnline..M_FormGeneration where ActiveStatus=''Y'' and ProdId=''" & PCode.Replace("'", "''") & "'' and SoldBy=''" + SCode.Replace("'", "''") + "'' and Uploaded=''N'' and ChallanNo=''" & BNo.Replace("'", "''") & "'' and IsNumeric(FCode)=1 and ProdId in(Select ProdId from SobmOnline..M_ActiveCardProduct))') as a,FormGeneration as b where a.FormNo=b.FormNo"
                MyWs.FireQuery(sql, WebDsnName, WebUserName, WebPassw)
            ElseIf LId = 8 And GroupId = 7 Then

                ' Same steps as the LId 3 branch, applied to LId 8 with GroupId 7.
                sql = "DECLARE @TranName VARCHAR(20);SELECT @TranName = 'MyTransaction';BEGIN TRANSACTION @TranName;Update M_FormGeneration Set ChallanNo='" & BNo & "',LastModified='Y',FCode='" & CustId & "',SoldBy='" & SCode & "',ActiveStatus='Y',Remarks='Bill Issued To" & CustId & "'where FormNo in(Select Top " & Qty & " FormNo from M_FormGeneration where GeneratedBy='Y' and Fcode='" + SCode + "' and ActiveStatus='N' and ProdId='" & PCode & "' Order By FormNo);Delete from TrnFormGeneration where InvoiceNo in('" & BNo & "');Insert Into TrnFormGeneration(FormNo,InvoiceNo,FCode,SoldBy,Remarks,RecTimeStamp) (Select FormNo,ChallanNo,FCode,SoldBy,'' as Remarks,GetDate() as RecTimeStamp from M_Formgeneration where ChallanNo='" & BNo & "')COMMIT TRANSACTION MyTransaction"
                MyWs.FireQuery(sql, DsnName, UserName, Passw)
                sql = "Update FormGeneration Set ChallanNo=a.ChallanNo ,LastModifiedBy='Y',DepoCode=a.FCode,PucCode=a.SoldBy,ActiveStatus=a.ActiveStatus from OpenRowSet('SQLOLEDB','203.0.113.10';'" & UserName & "';'" & Passw & "','Select FormNo,ChallanNo,ActiveStatus,FCode,SoldBy from SobmOnline..M_FormGeneration where FormNo in(Select Top " & Qty & " FormNo from SobmOnline..M_FormGeneration where ActiveStatus=''Y'' and ProdId=''" & PCode.Replace("'", "''") & "'' and SoldBy=''" + SCode.Replace("'", "''") + "'' and Uploaded=''N'' and ChallanNo=''" & BNo.Replace("'", "''") & "'' and IsNumeric(FCode)=1 and ProdId in(Select ProdId from SobmOnline..M_ActiveCardProduct))') as a,FormGeneration as b where a.FormNo=b.FormNo"
                MyWs.FireQuery(sql, WebDsnName, WebUserName, WebPassw)
            End If
        End If
    End Function

#End Region
#Region "Function For Checking Stock Position while Saving   )"
    ''' <summary>
    ''' Checks the stock of SearchProduct's card only as a gate, and returns False without any query
    ''' if that check fails. The stock is the sum of Im_CurrentStock quantities for the seller,
    ''' product and SearchBatch. Each saved bill adds a negative row under the seller's code, so
    ''' sold quantities are already subtracted. The values are passed as parameters, so no quote
    ''' escaping is needed.
    ''' </summary>
    Private Function CheckStock(ByVal ProductCode As String) As Boolean

        Dim sql As String
        Dim dt As New DataTable
        Dim adp As SqlDataAdapter
        Dim ex As Exception

        If CheckCardStock(SearchProduct) = True Then

            sql = "Select ProdId,BatchCode,Sum(Qty) as CurrentStock from Im_CurrentStock where FCode=@FCode and ProdId=@ProdId and BatchCode=@BatchCode Group By ProdId,BatchCode"
            adp = New SqlClient.SqlDataAdapter(sql, cnn)
            adp.SelectCommand.Parameters.AddWithValue("@FCode", If(SoldCode, ""))
            adp.SelectCommand.Parameters.AddWithValue("@ProdId", If(ProductCode, ""))
            adp.SelectCommand.Parameters.AddWithValue("@BatchCode", If(SearchBatch, ""))
            Try
                ' If Fill fails, the message is shown and dt stays empty, so the method takes the
                ' no-rows path and returns False.
                adp.Fill(dt)
            Catch ex
                MsgBox(ex.Message)
            End Try
            If dt.Rows.Count > 0 Then
                CurrentStock = dt.Rows(0).Item("CurrentStock")
                ' For example, a stock of 6 with SaleQty 7 is refused, and so are stocks of 0 and
                ' below. On refusal, the quantity cell stays unlocked so it can be corrected.
                If CurrentStock = 0 Or SaleQty > CurrentStock Or CurrentStock < 0 Then
                    MsgBox("Stock Not Available for Product " + dtInward.Cell(rw, 2).Text, MsgBoxStyle.Information)
                    GridDisableRow(rw, rw, 15, dtInward)
                    dtInward.Cell(rw, 8).Locked = False
                    CheckStock = False
                    dtInward.Cell(rw, 1).SetFocus()
                Else
                    CheckStock = True
                    GridEnable(2, 15, dtInward)
                    dtInward.Cell(rw, 7).SetFocus()
                End If
            Else
                ' No stock rows at all for this product and batch also counts as unavailable.
                CheckStock = False
                GridDisableRow(2, rw, 1, dtInward)
            End If
        End If
    End Function

#End Region

#Region "Function for Check Card Stock"


    ''' <summary>
    ''' Refuses products reported as kit products. Otherwise it looks up IsCardIssue in the cached
    ''' GroupDs product table, where the last matching row wins. Products that do not issue cards
    ''' pass straight away. For card products, the unissued forms the seller holds must number at
    ''' least the grid quantity, and that count is kept in CntTotal.
    ''' </summary>
    Private Function CheckCardStock(ByVal ProdCode As String) As Boolean
        Dim sql As String
        Dim dt As New DataTable
        Dim ds As New DataSet
        Dim Isop As Char
        Dim dr As DataRow
        Dim PCode As String = (ProdCode & "").Replace("'", "''")
        Dim SCode As String = (SoldCode & "").Replace("'", "''")

        ' CheckKitProduct stores the IsCardIssue value in KitProduct. The kit branch exits with
        ' the function's default of False.
        CheckKitProduct(ProdCode)
        If KitProduct = "Y" Then
            MsgBox("Kit Product Not Allowed By Card", MsgBoxStyle.Information, "SOBMOnline..Verify Product")
            Exit Function
        Else
            dt = GroupDs.Tables("M_ProductMaster").Clone
            Dim row As DataRow() = GroupDs.Tables("M_ProductMaster").Select("ProdId='" & ProdCode & "'")
            Dim i As Integer
            For i = 0 To row.Length - 1
                dr = row(i)
                dt.ImportRow(dr)
                Isop = dr.Item("IsCardIssue")
            Next
            If Isop = "Y" Then
                ' Only LId 1 also requires LastModified to be empty. LId 2, 3, 4 and 8 use the
                ' same seller, ActiveStatus and product filter.
                If LId = 1 Then
                    sql = "Select FormNo from M_FormGeneration where LastModified='' and Fcode='" + SCode + "' and ActiveStatus='N' and ProdId='" & PCode & "' Order By FormNo"
                ElseIf LId = 2 Or LId = 8 Then
                    sql = "Select FormNo from M_FormGeneration where FCode='" + SCode + "' and ActiveStatus='N' and ProdId='" & PCode & "' Order By FormNo"
                ElseIf LId = 3 Then
                    sql = "Select FormNo from M_FormGeneration where FCode='" + SCode + "' and ActiveStatus='N' and ProdId='" & PCode & "' Order By FormNo"
                ElseIf LId = 4 Then
                    sql = "Select FormNo from M_FormGeneration where  FCode='" + SCode + "' and ActiveStatus='N' and ProdId='" & PCode & "' Order By FormNo"
                End If

                ds.Reset()
                ds = New DataSet()
                MyWs.RetrData(ds, "M_FormGeneration", sql, DsnName, UserName, Passw)
                ' With no free forms at all, the method falls through and returns False without a
                ' message. With 3 free forms and a grid quantity of 5, it shows "Card Not
                ' Available".
                If ds.Tables("M_FormGeneration").Rows.Count > 0 Then
                    If dtInward.Cell(rw, 8).IntegerValue <= ds.Tables("M_FormGeneration").Rows.Count Then
                        CheckCardStock = True
                        CntTotal = ds.Tables("M_FormGeneration").Rows.Count
                        Exit Function
                    Else
                        CheckCardStock = False
                        MsgBox("Card Not Available", MsgBoxStyle.Information, "SOBM DEPOT...Check Card Stock")
                        Exit Function

                    End If
                End If
            Else
                CheckCardStock = True
            End If
        End If
    End Function

#End Region
#Region "Perform Kit Product Check"
    ''' <summary>
    ''' Puts the query's single returned value into the shared KitProduct field, which
    ''' CheckCardStock tests right after the call.
    ''' </summary>
    Private Function CheckKitProduct(ByVal ProductCode As String)
        Dim sql As String
        sql = "Select IsCardIssue from M_ProductMaster where ProdId='" & ProductCode & "' "
        KitProduct = MyWs.GetData(sql, DsnName, UserName, Passw)

    End Function
#End Region

#Region "Component Designer generated code "

#End Region
#Region "Perform Tax Operation of Dealer and Retailers"

    ''' <summary>
    ''' Sets the row's tax rate and the TaxType field that SaveRecord stores on each detail line.
    ''' </summary>
    Private Function LoadTax() As Boolean
        Dim ds, dsState As New DataSet
        Dim drTax As DataRow
        Dim dtTax, dtLedger As New DataTable
        Dim StateCode As Integer
        Dim Count As Integer = -1

        Dim ex As Exception

        ' GroupId is a shared field, so this assignment makes the next test true on every call and
        ' the result is LoadMemTax's. It also changes the GroupId that SaveRecord, cmbSave_Click
        ' and GenerateSeries read afterwards.
        GroupId = 6
        If GroupId = 7 Or GroupId = 6 Then
            If LoadMemTax() = True Then
                LoadTax = True
                Exit Function
            Else
                LoadTax = False

                Exit Function
            End If
        End If
        If LId = 1 And GroupId = 1 Then
            dtInward.Cell(rw, 11).Text = 0
            LoadTax = True
            TaxType = "Stock Transfer"
            Exit Function
        End If
        dtLedger = GroupDs.Tables("M_LedgerMaster").Clone
        Dim row1 As DataRow() = GroupDs.Tables("M_LedgerMaster").Select("PartyCode='" & txtCustId.Text & "'")
        Dim rowv1 As DataRow
        Dim i As Integer
        For i = 0 To row1.Length - 1
            rowv1 = row1(i)
            dtLedger.ImportRow(rowv1)
            StateCode = rowv1.Item("StateCode")
        Next

        If GroupDs.Tables("M_LedgerMaster").Rows.Count > 0 Then

            If StateCode <> SoldStateCode Then
                Try
                    dtTax = GroupDs.Tables("M_TaxMaster").Clone
                    Dim row As DataRow() = GroupDs.Tables("M_TaxMaster").Select("ProdCode='" + SearchProduct + "' and StateCode='" & SoldStateCode & "'")
                    Dim rowv As DataRow

                    For i = 0 To row.Length - 1
                        rowv = row(i)
                        Count = 0
                        ProdTax = rowv.Item("CstTax")
                        TaxType = "CST"
                        dtInward.Cell(rw, 11).Text = ProdTax
                    Next

                    If Count = 0 Then
                        TaxType = "CST"
                        LoadTax = True
                        Exit Function
                    Else
                        TaxType = "CST"
                        LoadTax = False
                        Exit Function
                    End If
                Catch ex
                    MsgBox("Cst Tax Not Available", MsgBoxStyle.Information, "SOBM ONLINE..Billing")

                End Try
            Else
                ds.Reset()
                If StateCode = SoldStateCode Then
                    Try
                        dtTax = GroupDs.Tables("M_TaxMaster").Clone
                        Dim row As DataRow() = GroupDs.Tables("M_TaxMaster").Select("ProdCode='" + SearchProduct + "'and StateCode='" & SoldStateCode & "'")
                        Dim rowv As DataRow

                        For i = 0 To row.Length - 1
                            rowv = row(i)
                            Count = 0
                            ProdTax = rowv.Item("VatTax")
                            TaxType = "VAT"
                            dtInward.Cell(rw, 11).Text = ProdTax
                        Next

                        If Count = 0 Then
                            TaxType = "VAT"
                            LoadTax = True
                            Exit Function
                        Else
                            TaxType = "VAT"
                            LoadTax = False
                            Exit Function
                        End If
                    Catch ex
                        MsgBox("Vat Tax Not Available", MsgBoxStyle.Information, "SOBM ONLINE..Billing")

                    End Try
                Else
                    MsgBox("Product Tax Not Registered")
                    LoadTax = False
                    Exit Function
                End If
            End If
        End If
    End Function
#End Region

End Class
