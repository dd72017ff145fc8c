Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Math
Imports NewTexBoxControl

Partial Public Class FrmMasterBilling
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The method runs only when column 15 of grid row rw holds "Y". It sends one SQL batch, chosen
    ''' by LId and GroupId. The batch stamps the Qty lowest-numbered eligible forms for this seller
    ''' and product with the invoice, party and seller. It then rebuilds this invoice's
    ''' TrnFormGeneration rows from every M_FormGeneration row that carries the invoice as
    ''' ChallanNo.
    ''' </summary>
    Private Function GenerateSeries(ByVal ProdCode As String)
        Dim MyTb As New DataTable
        Dim cmd As New SqlCommand
        Dim MyQry As String
        Dim ConDs As New DataSet
        If dtInward.Cell(rw, 15).Text = "Y" Then
            ' Each value is made safe for quoting by doubling its single quotes before it goes
            ' into the SQL text. Qty goes into the batch without this treatment.
            Dim PartyCode As String = Replace(txtPartyCode.Text, "'", "''")
            ProdCode = Replace(ProdCode, "'", "''")
            Dim InvoiceNo As String = Replace(BillNo, "'", "''")
            Dim SellerCode As String = Replace(SoldCode, "'", "''")
            ' The branches differ only in what they write and what they select. The LId 1 branches
            ' select only forms whose LastModified is empty. LId 1 group 1 writes LastModified as
            ' empty and leaves ActiveStatus as it was. LId 1 groups 2, 3, 4 and 8 write
            ' LastModified Y and ActiveStatus N. Every group 6 branch writes ActiveStatus Y.
            If LId = 1 And GroupId = 1 Then
                ' Qty is placed into TOP, so a Qty of 3 picks the three lowest FormNo values that
                ' match. Because the delete comes before the insert, running the batch again for
                ' the same invoice replaces its TrnFormGeneration rows instead of adding
                ' duplicates.
                MyQry = "DECLARE @TranName VARCHAR(20);SELECT @TranName = 'MyTransaction';BEGIN TRANSACTION @TranName;" & _
                    "Update M_FormGeneration Set ChallanNo='" & InvoiceNo & "',LastModified='',Fcode='" & _
                    PartyCode & "',SoldBy='" & SellerCode & "',Remarks='Bill Issued To" & PartyCode & _
                    "'where FormNo in (Select Top " & Qty & " FormNo from M_FormGeneration where GeneratedBy='Y' and LastModified=''and Fcode='" & SellerCode & "' and ActiveStatus='N' and ProdId='" & ProdCode & "' Order By FormNo);" & _
                    "Delete from TrnFormGeneration where InvoiceNo in('" & InvoiceNo & "');" & _
                    "Insert Into TrnFormGeneration(FormNo,InvoiceNo,FCode,SoldBy,Remarks,RecTimeStamp) (Select FormNo,ChallanNo,FCode,SoldBy,'' as Remarks,GetDate() as RecTimeStamp from M_Formgeneration where ChallanNo='" & InvoiceNo & "')" & _
                    "COMMIT TRANSACTION MyTransaction"
            ElseIf LId = 1 And (GroupId = 2 Or GroupId = 3 Or GroupId = 4 Or GroupId = 8) Then
                MyQry = "DECLARE @TranName VARCHAR(20);SELECT @TranName = 'MyTransaction';BEGIN TRANSACTION @TranName;" & _
                "Update M_FormGeneration Set ChallanNo='" & InvoiceNo & "',LastModified='Y',Fcode='" & PartyCode & "',SoldBy='" & SellerCode & "',ActiveStatus='N',Remarks='Bill Issued To" & PartyCode & _
                "'where FormNo in (Select Top " & Qty & " FormNo from M_FormGeneration where GeneratedBy='Y' and LastModified=''and Fcode='" & SellerCode & "' and ActiveStatus='N' and ProdId='" & ProdCode & "' Order By FormNo);" & _
                "Delete from TrnFormGeneration where InvoiceNo in('" & InvoiceNo & "');" & _
                "Insert Into TrnFormGeneration(FormNo,InvoiceNo,FCode,SoldBy,Remarks,RecTimeStamp) (Select FormNo,ChallanNo,FCode,SoldBy,'' as Remarks,GetDate() as RecTimeStamp from M_Formgeneration where ChallanNo='" & InvoiceNo & "')" & _
                "COMMIT TRANSACTION MyTransaction"
            ElseIf LId = 1 And GroupId = 6 Then
                MyQry = "DECLARE @TranName VARCHAR(20);SELECT @TranName = 'MyTransaction';BEGIN TRANSACTION @TranName;" & _
                    "Update M_FormGeneration Set ChallanNo='" & InvoiceNo & "',LastModified='Y',FCode='" & PartyCode & "',SoldBy='" & SellerCode & "',ActiveStatus='Y',Remarks='Bill Issued To" & PartyCode & "'where FormNo in (Select Top " & Qty & " FormNo from M_FormGeneration where GeneratedBy='Y' and LastModified=''and Fcode='" & SellerCode & "' and ActiveStatus='N' and ProdId='" & ProdCode & "' Order By FormNo);" & _
                    "Delete from TrnFormGeneration where InvoiceNo in('" & InvoiceNo & "');" & _
                    "Insert Into TrnFormGeneration(FormNo,InvoiceNo,FCode,SoldBy,Remarks,RecTimeStamp) (Select FormNo,ChallanNo,FCode,SoldBy,'' as Remarks,GetDate() as RecTimeStamp from M_Formgeneration where ChallanNo='" & InvoiceNo & "')COMMIT TRANSACTION MyTransaction "
            ElseIf LId = 2 And GroupId = 6 Then
                ' From here on, the selection no longer requires an empty LastModified. Forms
                ' already marked Y can be picked again if they still have ActiveStatus N for this
                ' seller.
                MyQry = "DECLARE @TranName VARCHAR(20);SELECT @TranName = 'MyTransaction';BEGIN TRANSACTION @TranName;" & _
                    "Update M_FormGeneration Set ChallanNo='" & InvoiceNo & "',LastModified='Y',FCode='" & PartyCode & "',SoldBy='" & SellerCode & "',ActiveStatus='Y',Remarks='Bill Issued To" & PartyCode & _
                     "'where FormNo in(Select Top " & Qty & " FormNo from M_FormGeneration where GeneratedBy='Y' and Fcode='" & SellerCode & "' and ActiveStatus='N' and ProdId='" & ProdCode & "' Order By FormNo);" & _
                     "Delete from TrnFormGeneration where InvoiceNo in('" & InvoiceNo & "');" & _
                     "Insert Into TrnFormGeneration(FormNo,InvoiceNo,FCode,SoldBy,Remarks,RecTimeStamp) (Select FormNo,ChallanNo,FCode,SoldBy,'' as Remarks,GetDate() as RecTimeStamp from M_Formgeneration where ChallanNo='" & InvoiceNo & "')COMMIT TRANSACTION MyTransaction"
            ElseIf (LId = 3 Or LId = 7) And GroupId = 6 Then
                MyQry = "DECLARE @TranName VARCHAR(20);SELECT @TranName = 'MyTransaction';BEGIN TRANSACTION @TranName;" & _
                "Update M_FormGeneration Set ChallanNo='" & InvoiceNo & "',LastModified='Y',FCode='" & PartyCode & "',SoldBy='" & SellerCode & "',ActiveStatus='Y',Remarks='Bill Issued To" & PartyCode & _
                "'where FormNo in(Select Top " & Qty & " FormNo from M_FormGeneration where GeneratedBy='Y' and Fcode='" & SellerCode & "' and ActiveStatus='N' and ProdId='" & ProdCode & "' Order By FormNo);" & _
                "Delete from TrnFormGeneration where InvoiceNo in('" & InvoiceNo & "');" & _
                "Insert Into TrnFormGeneration(FormNo,InvoiceNo,FCode,SoldBy,Remarks,RecTimeStamp) (Select FormNo,ChallanNo,FCode,SoldBy,'' as Remarks,GetDate() as RecTimeStamp from M_Formgeneration where ChallanNo='" & InvoiceNo & "')COMMIT TRANSACTION MyTransaction"
            ElseIf LId = 4 And GroupId <> 6 Then
                ' For LId 4, every group except 6 keeps ActiveStatus N. The next branch, for group
                ' 6, sets it to Y.
                MyQry = "DECLARE @TranName VARCHAR(20);SELECT @TranName = 'MyTransaction';BEGIN TRANSACTION @TranName;" & _
                     "Update M_FormGeneration Set ChallanNo='" & InvoiceNo & "',LastModified='Y',Fcode='" & PartyCode & "',SoldBy='" & SellerCode & "',ActiveStatus='N',Remarks='Bill Issued To" & PartyCode & _
                     "'where FormNo in(Select Top " & Qty & " FormNo from M_FormGeneration where GeneratedBy='Y' and Fcode='" & SellerCode & "' and ActiveStatus='N' and ProdId='" & ProdCode & "' Order By FormNo);" & _
                     "Delete from TrnFormGeneration where InvoiceNo in('" & InvoiceNo & "');" & _
                     "Insert Into TrnFormGeneration(FormNo,InvoiceNo,FCode,SoldBy,Remarks,RecTimeStamp) (Select FormNo,ChallanNo,FCode,SoldBy,'' as Remarks,GetDate() as RecTimeStamp from M_Formgeneration where ChallanNo='" & InvoiceNo & "')COMMIT TRANSACTION MyTransaction"
            ElseIf LId = 4 And GroupId = 6 Then
                MyQry = "DECLARE @TranName VARCHAR(20);SELECT @TranName = 'MyTransaction';BEGIN TRANSACTION @TranName;" & _
                     "Update M_FormGeneration Set ChallanNo='" & InvoiceNo & "',LastModified='Y',Fcode='" & PartyCode & "',SoldBy='" & SellerCode & "',ActiveStatus='Y',Remarks='Bill Issued To" & PartyCode & _
                     "'where FormNo in(Select Top " & Qty & " FormNo from M_FormGeneration where GeneratedBy='Y' and Fcode='" & SellerCode & "' and ActiveStatus='N' and ProdId='" & ProdCode & "' Order By FormNo);" & _
                     "Delete from TrnFormGeneration where InvoiceNo in('" & InvoiceNo & "');" & _
                     "Insert Into TrnFormGeneration(FormNo,InvoiceNo,FCode,SoldBy,Remarks,RecTimeStamp) (Select FormNo,ChallanNo,FCode,SoldBy,'' as Remarks,GetDate() as RecTimeStamp from M_Formgeneration where ChallanNo='" & InvoiceNo & "')COMMIT TRANSACTION MyTransaction"
            ElseIf LId = 8 And GroupId = 6 Then
                MyQry = "DECLARE @TranName VARCHAR(20);SELECT @TranName = 'MyTransaction';BEGIN TRANSACTION @TranName;" & _
                     "Update M_FormGeneration Set ChallanNo='" & InvoiceNo & "',LastModified='Y',FCode='" & PartyCode & "',SoldBy='" & SellerCode & "',ActiveStatus='Y',Remarks='Bill Issued To" & PartyCode & _
                     "'where FormNo in(Select Top " & Qty & " FormNo from M_FormGeneration where GeneratedBy='Y' and Fcode='" & SellerCode & "' and ActiveStatus='N' and ProdId='" & ProdCode & "' Order By FormNo);Delete from TrnFormGeneration where InvoiceNo in('" & InvoiceNo & "');Insert Into TrnFormGeneration(FormNo,InvoiceNo,FCode,SoldBy,Remarks,RecTimeStamp) (Select FormNo,ChallanNo,FCode,SoldBy,'' as Remarks,GetDate() as RecTimeStamp from M_Formgeneration where ChallanNo='" & InvoiceNo & "')COMMIT TRANSACTION MyTransaction"
            End If
            ' The BEGIN and COMMIT are inside the SQL text, so the update, delete and insert run
            ' as one transaction within this single call.
            MyWs.FireQuery(MyQry, DsnName, UserName, Passw)
        End If
    End Function

    ''' <summary>
    ''' The method runs only when CardIssue is "Y". It reads the FormNo values of active, unmodified
    ''' forms held under code WR for the product, in ascending order. It returns True when at least
    ''' one form is found and False when none is. When CardIssue is anything else, no result is
    ''' assigned and the Boolean function returns False.
    ''' </summary>
    Private Function IssueSeries(ByVal ProductCode As String) As Boolean
        Dim MyTb As New DataTable
        Dim cmd As New SqlCommand
        Dim MyQry As String
        Dim ConDs As New DataSet
        If CardIssue = "Y" Then
            MyQry = "Select FormNo from M_FormGeneration where LastModified='' and Fcode='WR' and ActiveStatus='Y' and ProdId=@ProdId   Order By FormNo"
            Dim MyDap As New SqlDataAdapter(MyQry, cnn)
            ' A Nothing product code is sent as an empty string, so the parameter always has a
            ' value.
            MyDap.SelectCommand.Parameters.AddWithValue("@ProdId", If(ProductCode, ""))
            Try
                MyDap.Fill(MyTb)
            Catch ex As Exception
                ' After a fill error the message is shown and MyTb stays empty, so the method
                ' returns False.
                MsgBox(ex.Message)
            End Try
            If MyTb.Rows.Count > 0 Then
                Dim j, i As Integer
                Dim tmp As Integer
                ' The loop covers the smaller of the quantity in column 8 and the number of rows
                ' found. For example, a quantity of 5 with 3 rows loops over i = 0 to 2. A
                ' quantity of 0 skips the loop, but the method still returns True.
                For i = 0 To Min(dtInward.Cell(rw, 8).IntegerValue, MyTb.Rows.Count) - 1
                    ' The first row sets j, CntSeries and tmp to its FormNo. Later rows move j
                    ' forward only while each FormNo is exactly one more than j. For example, 101,
                    ' 102, 104 leaves j at 102. CntSeries keeps the first number. If the first
                    ' FormNo is 0, j stays 0 and the next row takes this branch again.
                    If j = 0 Then
                        j = MyTb.Rows(i)("FormNo")
                        CntSeries = MyTb.Rows(i)("FormNo")
                        tmp = j
                    Else
                        If j + 1 = MyTb.Rows(i)("FormNo") Then
                            j = MyTb.Rows(i)("FormNo")
                        End If
                    End If
                Next
                Return True
            Else
                Return False
            End If
        End If
    End Function

    Private Sub GetFtype()
        Dim MyTb As New DataTable
        Dim MyQry As String
        Dim ConDs As New DataSet
        Try
            ' SupplierId comes from the first M_GroupMaster row, and GroupId comes from LGroup at
            ' the combo's selected index. An empty table or a bad index jumps to the message in
            ' the catch, and the rest of the setup is skipped.
            SupplierId = GroupDs.Tables("M_GroupMaster").Rows(0)("GroupId")
            ' ListType is set first as the default. It stays in force for any branch that does not
            ' set another style, and when no branch matches.
            txtPartyName.DataStyle = BISPLTextBox.DataStayles.ListType
            GroupId = LGroup(cmbCategory.SelectedIndex)
            ' The branches are tested in order, and the first match wins. Group 6 and group 9 are
            ' tested without LId, so they apply for every LId and take priority over the LId 4
            ' branches below.
            If LId = 1 And GroupId = 1 Then

                txtPartyName.DataStyle = BISPLTextBox.DataStayles.ToalpabAutomatic
                FType = "D"
                Label4.Text = "Party Name"
                Label5.Text = "Party Code"
                rbByCash.Visible = False : rbByCard.Visible = False
                pnlDInfo.Visible = False
                pnlBalance.Visible = False
            ElseIf LId = 1 And GroupId = 2 Then
                txtPartyName.DataStyle = BISPLTextBox.DataStayles.ToalpabAutomatic
                FType = "P"
                Label4.Text = "Party Name"
                Label5.Text = "Party Code"
                rbByCash.Visible = False : rbByCard.Visible = False
                pnlDInfo.Visible = False
                pnlBalance.Visible = False
            ElseIf LId = 1 And GroupId = 3 Then
                txtPartyName.DataStyle = BISPLTextBox.DataStayles.ToalpabAutomatic
                FType = "A"
                Label4.Text = "Party Name"
                Label5.Text = "Party Code"
                rbByCash.Visible = False : rbByCard.Visible = False
                pnlDInfo.Visible = False
                pnlBalance.Visible = False
            ElseIf LId = 1 And GroupId = 4 Then
                txtPartyName.DataStyle = BISPLTextBox.DataStayles.ToalpabAutomatic
                FType = "MP"
                Label4.Text = "Party Name"
                Label5.Text = "Party Code"
                rbByCash.Visible = False : rbByCard.Visible = False
                pnlDInfo.Visible = False
            ElseIf GroupId = 6 Then
                FType = "M"
                txtPartyName.DataStyle = BISPLTextBox.DataStayles.NumberOnly
                Label4.Text = "Enter Id No."
                Label5.Text = "Party Name"
                Lable19.Visible = False : txtAvalBal.Visible = False
            ElseIf LId = 1 And GroupId = 8 Then
                txtPartyName.DataStyle = BISPLTextBox.DataStayles.ToalpabAutomatic
                FType = "SP"
                Label4.Text = "Party Name"
                Label5.Text = "Party Code"
                rbByCash.Visible = False : rbByCard.Visible = False
                pnlDInfo.Visible = False
                pnlBalance.Visible = False
            ElseIf GroupId = 9 Then
                txtPartyName.DataStyle = BISPLTextBox.DataStayles.ToalpabAutomatic
                FType = "R"
                Label4.Text = "Party Name"
                Label5.Text = "Party Code"
                rbByCash.Visible = False : rbByCard.Visible = False
                pnlDInfo.Visible = False
            ElseIf LId = 4 And GroupId = 2 Then
                FType = "P"
                Label4.Text = "Party Name"
                Label5.Text = "Party Code"
                rbByCash.Visible = False : rbByCard.Visible = False
                pnlDInfo.Visible = False
                pnlBalance.Visible = False
            ElseIf LId = 4 And GroupId = 3 Then
                txtPartyName.DataStyle = BISPLTextBox.DataStayles.ToalpabAutomatic
                FType = "A"
                Label4.Text = "Party Name"
                Label5.Text = "Party Code"
                rbByCash.Visible = False : rbByCard.Visible = False
                pnlDInfo.Visible = False
                pnlBalance.Visible = False
            ElseIf LId = 4 And GroupId = 8 Then
                txtPartyName.DataStyle = BISPLTextBox.DataStayles.ToalpabAutomatic
                FType = "SP"
                Label4.Text = "Party Name"
                Label5.Text = "Party Code"
                rbByCash.Visible = False : rbByCard.Visible = False
                pnlDInfo.Visible = False
                pnlBalance.Visible = False
            ElseIf (LId = 1 Or LId = 4) And GroupId = 7 Then
                txtPartyName.DataStyle = BISPLTextBox.DataStayles.ToalpabAutomatic
                FType = "C"
                Label4.Text = "Party Name"
                Label5.Text = "Party Code"
                rbByCash.Visible = False : rbByCard.Visible = False
                pnlDInfo.Visible = False
                pnlBalance.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The method reads three areas from the smart card and then logs in with the card number. The
    ''' first read sets FType and the card key. The next two reads are decrypted into CNo and CCode.
    ''' On any error during the reads, the card is disconnected and the exception is passed on. If
    ''' the login does not answer "OK", the application exits. Otherwise the party code is filled
    ''' from modCon.CCode.
    ''' </summary>
    Private Sub CardProcess()
        Dim tmp As String
        ' txtScard is hidden because it serves only as a holding buffer for each value read from
        ' the card.
        txtScard.Visible = False
        SCard.SecurityCode = "<SCARD_SECURITY_CODE>"
        SCard.SecCode = "<SCARD_SEC_CODE>"
        SCard.PinNo = "<SCARD_PIN>"
        SCard.Connect()
        Try
        ' An invalid PIN disconnects the card and leaves the method before any data is read or any
        ' login is tried.
        If SCard.PinVerify = False Then
            MsgBox("This is not a Valid Card", MsgBoxStyle.Information, "Illegal Operation")
            SCard.Disconnect()
            Exit Sub
        End If
        ' Bytes of value 255 are removed from the read text before it is used.
        txtScard.Text = Replace(SCard.ReadData(16, 3), Chr(255), "", 1)
        tmp = txtScard.Text
        ' The read number minus 15 becomes one character. For example, "80" gives Chr(65), "A",
        ' and the key becomes 65. Non-numeric text gives Val 0, and Chr(-15) throws, which goes to
        ' the catch below.
        tmp = Chr(Val(Trim(tmp)) - 15)
        SCard.Key = Asc(tmp)
        ' This replaces any FType that GetFtype set earlier.
        FType = tmp
        txtScard.Text = Replace(SCard.ReadData(24, 20), Chr(255), "", 1)
        CNo = Trim(txtScard.Text)
        ' The key is set from the first read before either DecryptData call runs.
        txtScard.Text = SCard.DecryptData(Trim(CNo))
        CNo = txtScard.Text
        txtScard.Text = Replace(SCard.ReadData(50, 20), Chr(255), "", 1)
        CCode = txtScard.Text
        txtScard.Text = SCard.DecryptData(Trim(CCode))
        CCode = txtScard.Text
        Catch ex As Exception
            SCard.Disconnect()
            ' Throw without an argument passes the original exception on with its stack trace.
            Throw
        End Try
        SCard.Disconnect()
        ' The login runs only after the card has been disconnected, so the card is released
        ' whether the login succeeds or fails.
        tmp = MyWs.Login(CNo, DsnName, UserName, Passw, CVersion)
        If tmp <> "OK" Then
            MsgBox(tmp)
            ' A failed login ends the whole application, not just this form.
            Application.Exit()
        End If
        txtPartyCode.Text = modCon.CCode
    End Sub

End Class
