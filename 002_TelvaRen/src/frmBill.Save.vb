Imports BillCal.clsTax
Imports EncryptDecrypt.Utility
Imports System.Math
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing

Partial Public Class frmBill
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Saves the bill in this order: a login check, then the bill number, then stock and data
    ''' checks, then the temp header, then one detail row and two stock rows per grid line, then the
    ''' main header, then vouchers, then the SMS. A failure after the loop starts ends in
    ''' Rollback_Bill, which removes everything saved under BillNo.
    ''' </summary>
    Private Sub SaveRecord()

        Dim ponNo, ErrMsg As String
        ' Only LId 2 and above are checked against the drive serial. When the check fails, the
        ' application exits before anything is written, and ponNo is shown only when it is not
        ' blank.
        If LId >= 2 Then
            If MyWs.GetValid(CStr(GetDriveSerialNumber("")), SoldCode, ponNo) = False Then
                MsgBox("Software has been logged in from elsewhere,plz check")
                If ponNo <> "" Then MsgBox(ponNo)
                Application.Exit()
                Exit Sub
            End If
        End If
        ' These two calls run before validation, so they run even when one of the checks below
        ' stops the save.
        GenerateBillNo()
        GetFtype()

        Dim DTD, DTMax As New DataSet
        Dim dt As New DataTable
        Dim cmdDelTemp, cmdGrn, cmdDepo As New SqlCommand
        Dim cmdInsert As SqlCommandBuilder
        Dim cmd As SqlCommand
        Dim SqlUp, SqlIn, SqlG, SqlD, SqlC, ClSt, SqlS1, Compmode As String
        Dim cnt, SeriesNo, NoRow As Integer
        Dim DAD As SqlDataAdapter
        ' Both checks run before any write. If either fails, the method returns without touching
        ' the database.
        If ValidateStock() = False Then Exit Sub
        If ValidateData() = False Then Exit Sub
        ' The number is tested once against TrnBillMain for this seller. For example, if SBillNo
        ' 41 already exists it becomes 42 and BillNo becomes Pfx/SoldCode/42, but 42 itself is not
        ' tested again.
        SqlS1 = "Select SbillNo from TrnBillMain where SBillNo=" & SBillNo & " and SoldBy='" & SoldCode & "'"
        MyWs.RetrData(DTMax, "TrnBillMain", SqlS1, DsnName, UserName, Passw)
        If DTMax.Tables("TrnBillMain").Rows.Count > 0 Then
            SBillNo = SBillNo + 1
            BillNo = Pfx + "/" + SoldCode + "/" & SBillNo
        Else
            SBillNo = SBillNo
            BillNo = Pfx + "/" + SoldCode + "/" & SBillNo
        End If
        ' The loop below runs from row 1 to NoRow - 2. With dtInward.Rows = 5 and a blank current
        ' row, NoRow is 5 and rows 1 to 3 are saved. With a filled current row, NoRow is 6 and
        ' rows 1 to 4 are saved.
        If dtInward.Cell(rw, 1).Text = "" Then
            NoRow = dtInward.Rows
        Else
            NoRow = dtInward.Rows + 1
        End If
        ' Only group 6 stores the party code as the form number; every other group stores 0. The
        ' detail rows and the main row apply the same rule below.
        If GroupId = 6 Then
            FormNo = txtPartyCode.Text
        Else
            FormNo = 0
        End If

        ' The delete and the insert go in one batch, so saving the same BillNo again leaves a
        ' single temp row. If this step fails, the code only shows a message and the save goes on.
        SqlUp = "Delete from TempBillMain where BillNo in('" & BillNo & "');"
        SqlUp = SqlUp & "Insert into TempBillMain(BillNo,SBillNo,BillDate,SoldBy,FCode,FormNo,TotalBv,TotalKitBv,Amount,TaxAmount,TotalAmount,SessId,BvTransfer)"
        SqlUp = SqlUp & "Values("
        SqlUp = SqlUp & " '" & BillNo & "','" & SBillNo & "','" & Format(dtpBillDate.Value, "dd-MMM-yyyy") & "',"
        SqlUp = SqlUp & " '" & SoldCode & "','" & SqlText(txtPartyCode.Text) & "','" & SqlText(CStr(FormNo)) & "','" & CDbl(txtTotBv.Text) & "',"
        SqlUp = SqlUp & " '" & CDbl(txtTotKitBv.Text) & "','" & CDbl(txtTotalAmt.Text) & "',"
        SqlUp = SqlUp & "'" & CDbl(txtTax.Text) & "','" & CDbl(txtPayable.Text) & "','" & SessId & "','N')"
        Try
            MyWs.FireQuery(SqlUp, DsnName, UserName, Passw)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' Existing detail rows and stock moves for this BillNo are cleared before the loop, so a
        ' repeated save does not double them.
        ClSt = "Delete from TrnBillDetails where BillNo='" & BillNo & "'"
        MyWs.FireQuery(ClSt, DsnName, UserName, Passw)
        SqlC = "Delete from Im_CurrentStock where RefNo='" & BillNo & "'"
        MyWs.FireQuery(SqlC, DsnName, UserName, Passw)

        Try
            ' The loop reuses the form-level rw as its counter. After the loop, rw no longer
            ' points at the row the user was on, and other handlers that read rw see the new
            ' value.
            For rw = 1 To NoRow - 2
                Qty = dtInward.Cell(rw, 8).IntegerValue
                ' This query serves twice: its empty or matching result gives the table shape for
                ' NewRow, and it is passed to SaveData as the select statement for writing the row
                ' back.
                SqlD = "Select * from TrnBillDetails where BillNo='" & BillNo & "'and ProductId='" & SqlText(dtInward.Cell(rw, 2).Text) & "' and BatchNo='" & SqlText(dtInward.Cell(rw, 3).Text) & "'"
                DTD = New DataSet()
                DTD.Reset()
                MyWs.RetrData(DTD, "TrnBillDetails", SqlD, DsnName, UserName, Passw)
                ' CntSeries is cleared for each line, so only lines marked "Y" in column 15 get a
                ' series from GenerateSeries. Every other line saves a blank series.
                CntSeries = ""

                DTR = DTD.Tables("TrnBillDetails").NewRow
                With DTR
                    .Item("BillNo") = BillNo
                    .Item("SBillNo") = SBillNo
                    .Item("BillDate") = dtpBillDate.Value
                    .Item("SupplierId") = SupplierId
                    .Item("SoldBy") = SoldCode
                    .Item("Ftype") = FType
                    .Item("FCode") = UCase(txtPartyCode.Text)
                    If GroupId = 6 Then
                        .Item("FormNo") = txtPartyCode.Text
                    Else
                        .Item("FormNo") = 0
                    End If

                    .Item("ProductId") = UCase(dtInward.Cell(rw, 1).Text)
                    .Item("ProductName") = UCase(dtInward.Cell(rw, 4).Text)
                    .Item("BatchNo") = UCase(dtInward.Cell(rw, 2).Text)
                    .Item("Qty") = dtInward.Cell(rw, 8).IntegerValue
                    .Item("Rate") = dtInward.Cell(rw, 6).DoubleValue
                    .Item("Bv") = dtInward.Cell(rw, 7).DoubleValue

                    .Item("Pv") = dtInward.Cell(rw, 17).DoubleValue
                    .Item("PvValue") = dtInward.Cell(rw, 18).DoubleValue

                    ' Kit lines, marked "Y" in column 15, take their BV value from column 10 and
                    ' set IsKitBv to "Y". All other lines use column 9 and set it to "N".
                    If dtInward.Cell(rw, 15).Text = "Y" Then
                        .Item("BvValue") = dtInward.Cell(rw, 10).DoubleValue
                        .Item("IsKitBv") = "Y"
                    Else
                        .Item("BvValue") = dtInward.Cell(rw, 9).DoubleValue
                        .Item("IsKitBv") = "N"
                    End If
                    .Item("TaxType") = TaxType
                    .Item("Tax") = dtInward.Cell(rw, 11).DoubleValue
                    .Item("TaxAmount") = dtInward.Cell(rw, 13).DoubleValue
                    .Item("Discount") = 0
                    .Item("NetAmount") = dtInward.Cell(rw, 12).DoubleValue
                    If dtInward.Cell(rw, 15).Text = "Y" Then GenerateSeries(dtInward.Cell(rw, 1).Text)
                    .Item("Series") = CntSeries
                    .Item("BillFor") = dtInward.Cell(rw, 16).Text
                End With
                DTR.Item("BillNo") = BillNo
                DTD.Tables("TrnBillDetails").Rows.Add(DTR)

                ' Each detail row is saved on its own. If SaveData reports an error, the rows
                ' already written for this bill are removed by Rollback_Bill and the method
                ' returns at once.
                MyWs.SaveData(DTD, "TrnBillDetails", SqlD, DsnName, UserName, Passw, ErrMsg)
                If ErrMsg <> "" Then
                    MsgBox(ErrMsg)
                    Rollback_Bill()
                    Exit Sub
                End If

                ' Each line writes a pair of stock rows. This one has the seller as supplier, the
                ' party as FCode, a positive quantity and type O. The second one swaps the two
                ' codes, negates the quantity and uses type I. For example, a quantity of 3 gives
                ' +3 as O and -3 as I.
                SqlIn = "Insert Into Im_CurrentStock(SupplierCode,RefNo,StockDate,FCode,ProdID,BatchCode,Qty,STYpe,Remarks,ActiveStatus) Values("
                SqlIn = SqlIn & "'" & SoldCode & "', "
                SqlIn = SqlIn & "'" & BillNo & "',"
                SqlIn = SqlIn & "'" & Format(dtpBillDate.Value, "dd-MMM-yyyy") & "',"
                SqlIn = SqlIn & "'" & SqlText(UCase(txtPartyCode.Text)) & "',"
                SqlIn = SqlIn & "'" & SqlText(UCase((Trim(dtInward.Cell(rw, 1).Text)))) & "',"
                SqlIn = SqlIn & "'" & SqlText(UCase(dtInward.Cell(rw, 2).Text)) & "',"
                SqlIn = SqlIn & "'" & dtInward.Cell(rw, 8).IntegerValue & "',"
                SqlIn = SqlIn & " '" & UCase("O") & "',"
                SqlIn = SqlIn & "'Billing',"
                SqlIn = SqlIn & "'Y')"

                SqlG = "Insert Into Im_CurrentStock(SupplierCode,RefNo,StockDate,FCode,ProdID,BatchCode,Qty,STYpe,Remarks,ActiveStatus) Values("
                SqlG = SqlG & "'" & SqlText(UCase(txtPartyCode.Text)) & "', "
                SqlG = SqlG & "'" & BillNo & "',"
                SqlG = SqlG & "'" & Format(dtpBillDate.Value, "dd-MMM-yyyy") & "',"
                SqlG = SqlG & "'" & UCase(SoldCode) & "',"
                SqlG = SqlG & "'" & SqlText(UCase((Trim(dtInward.Cell(rw, 1).Text)))) & "',"
                SqlG = SqlG & "'" & SqlText(UCase(dtInward.Cell(rw, 2).Text)) & "',"
                SqlG = SqlG & " '" & -dtInward.Cell(rw, 8).IntegerValue & "',"
                SqlG = SqlG & " '" & UCase("I") & "',"
                SqlG = SqlG & "'Billing',"
                SqlG = SqlG & "'Y')"

                ' These inserts are not checked for an error message. Only an exception reaches
                ' the Catch below and triggers the rollback.
                MyWs.FireQuery(SqlIn, DsnName, UserName, Passw)
                MyWs.FireQuery(SqlG, DsnName, UserName, Passw)

            Next

            '-----------For Accounting------------
            DTD = New DataSet
            DTD.Reset()
            ' Only an active header with this BillNo is looked up. If none exists, the filled row
            ' is added. If one exists, the row is filled but never added, so SaveData has no new
            ' header to write.
            SqlD = "Select * from TrnBillMain where ActiveStatus='Y' and BillNo='" & BillNo & "' "
            MyWs.RetrData(DTD, "TrnBillMain", SqlD, DsnName, UserName, Passw)
            DTR = DTD.Tables("TrnBillMain").NewRow
            With DTR
                .Item("BillNo") = BillNo
                .Item("SBillNo") = SBillNo
                .Item("BillDate") = Format(dtpBillDate.Value, "dd-MMM-yyyy")
                .Item("Ctype") = "S"
                .Item("SoldBy") = SoldCode
                .Item("Fcode") = UCase(txtPartyCode.Text)
                .Item("PartyName") = txtPartyName.Text
                .Item("Ftype") = FType
                .Item("SupplierId") = SupplierId
                .Item("ChDDNo") = Val(txtChNo.Text)
                .Item("ChDate") = Format(dtpChDate.Value, "dd-MMM-yyyy")
                .Item("ChAmt") = Val(txtChAmt.Text)
                .Item("BankName") = cmbBank.Text
                ' Group 6 takes the card amount here. The pay-mode test below sets CardAmount
                ' again for any group whenever the card option is checked.
                If GroupId = 6 Then
                    .Item("FormNo") = txtPartyCode.Text
                    .Item("cardAmount") = CDbl(txtCardAmt.Text)
                Else
                    .Item("FormNo") = 0
                    .Item("CardAmount") = 0
                End If

                .Item("TaxAmount") = CDbl(txtTax.Text)
                .Item("Discount") = 0


                .Item("KitBvValue") = CDbl(txtTotKitBv.Text)
                .Item("BvValue") = CDbl(txtTotBv.Text)
                .Item("PvValue") = CDbl(TxtTotalPV.Text)
                .Item("NetPayable") = CDbl(txtPayable.Text)
                .Item("Amount") = CDbl(txtTotalAmt.Text)
                ' When the card option is checked, the pay mode is stored as "Voucher", otherwise
                ' as "Cash".
                If rbByCard.Checked = True Then
                    Compmode = "Voucher"
                    .Item("PayMode") = Compmode
                    .Item("CardAmount") = CDbl(txtCardAmt.Text)
                Else
                    Compmode = "Cash"
                    .Item("PayMode") = Compmode
                End If

                .Item("SessId") = SessId
                .Item("BvTransfer") = "N"
                .Item("ActiveStatus") = "Y"
                ' The round-off is stored as the text box holds it, without CDbl, unlike the
                ' totals above.
                .Item("RndOff") = txtRndOff.Text

                .Item("BillTo") = "B"
            End With



            If DTD.Tables("TrnBillMain").Rows.Count = 0 Then
                DTR.Item("BillNo") = BillNo
                DTD.Tables("TrnBillMain").Rows.Add(DTR)
            Else
                DTR.Item("BillNo") = BillNo
            End If


            ' A save error is raised as an exception, so it takes the same Catch path and rollback
            ' as any other failure inside the Try.
            MyWs.SaveData(DTD, "TrnBillMain", SqlD, DsnName, UserName, Passw, ErrMsg)
            If ErrMsg <> "" Then
                Throw New Exception(ErrMsg)
            End If
            ' LId 4 with group 2, 3, 7 or 8 posts no voucher. Otherwise, for LId 1 and above,
            ' group 6 paying by card posts a coupon row and a voucher for the card amount. Group 6
            ' paying cash and groups 2 and above post a voucher for the full payable. Groups 0 and
            ' 1 post nothing.
            If (LId = 4 And (GroupId = 2 Or GroupId = 3 Or GroupId = 8 Or GroupId = 7)) Then

            Else
                If LId >= 1 Then
                    Dim pointSql, vochSql, voucherNo As String
                    If GroupId = 6 And rbByCard.Checked = True Then
                        pointSql = "Insert Into M_CouponSalesDetail(SessId,FormNo,Amount,RefNo,BillDate,FCode,Ftype,Remarks,RecTimeStamp,AType)Values("
                        ' The coupon amount is the card amount negated, so a card amount of 300 is
                        ' stored as -300. RecTimeStamp is today's date, while BillDate comes from
                        ' the picker.
                        pointSql = pointSql & "" & SessId & "," & MemFormNo & "," & -(CDbl(txtCardAmt.Text)) & ",'" & BillNo & "','" & Format(dtpBillDate.Value, "dd-MMM-yyyy") & "','" & SoldCode & "','" & FType & "','Purchase Through Voucher','" & Format(Date.Now, "dd-MMM-yyyy") & "','V')"
                        MyWs.FireQuery(pointSql, DsnName, UserName, Passw)

                        ' Code, read right after MaxCode, supplies the voucher number. The voucher
                        ' debits the party and credits the seller.
                        MaxCode("TrnVoucher", "VoucherNo")
                        vochSql = "Insert Into TrnVoucher(voucherNo,VoucherDate,DepoCode,DrTo,CrTo,Amount,Narration,RefNo)Values(" & Code & ",'" & Format(dtpBillDate.Value, "dd-MMM-yyyy") & "','" & DepoCode & "','" & SqlText(txtPartyCode.Text) & "','" & SoldCode & "'," & CDbl(txtCardAmt.Text) & ",'Billing Through Voucher','" & BillNo & "')"
                        MyWs.FireQuery(vochSql, DsnName, UserName, Passw)
                    Else
                        If GroupId >= 2 Then
                            MaxCode("TrnVoucher", "VoucherNo")
                            vochSql = "Insert Into TrnVoucher(voucherNo,VoucherDate,DepoCode,DrTo,CrTo,Amount,Narration,RefNo)Values(" & Code & ",'" & Format(dtpBillDate.Value, "dd-MMM-yyyy") & "','" & DepoCode & "','" & SqlText(txtPartyCode.Text) & "','" & SoldCode & "'," & CDbl(txtPayable.Text) & ",'Billing','" & BillNo & "')"
                            MyWs.FireQuery(vochSql, DsnName, UserName, Passw)
                        End If
                    End If
                End If
            End If

            ' The success steps run only when nothing above threw. Get_PartyDetail fills the SMS
            ' fields that Send_SMS then reads, and CardAmt is reset to 0 before the next bill
            ' number is generated.
            MsgBox("Record Saved and BillNo is: " & BillNo)

            Get_PartyDetail(Trim(txtPartyCode.Text))

            ' Val is used here rather than CDbl, so a blank payable or BV box is sent as 0 instead
            ' of raising an error.
            Send_SMS(Trim(BillNo), Trim(SMSPartyName), Trim(SMSMobileNo), Trim(SMSGroupName), Val(txtPayable.Text), Val(txtTotBv.Text))
            cmbSave.Enabled = True
            CardAmt = 0.0
            Me.Cursor = Cursors.Default
            GenerateBillNo()
        Catch ex As Exception

            ' On any failure, the rollback removes what was written, and the form is left filled
            ' so the user can try again. Clearing the form happens only after a save succeeds.
            MsgBox(ex.Message)
            Rollback_Bill()
            Me.Cursor = Cursors.Default
            cmbSave.Enabled = True
            Exit Sub
        End Try


        ' The form is cleared and focus returns to the category combo only after a successful
        ' save.
        clear()
        cmbCategory.Focus()

    End Sub
    ''' <summary>
    ''' Undoes a bill in one batch. It deletes the details, header, stock moves, form-generation
    ''' rows, vouchers and coupon rows keyed by BillNo, and it resets M_FormGeneration rows whose
    ''' ChallanNo is this bill. It shows "Bill Not Saved" whenever the batch runs. If the batch
    ''' itself fails, only the error is shown.
    ''' </summary>
    Private Sub Rollback_Bill()

        Try
            Dim SqlDel As String = ""
            SqlDel = "Delete from TrnBillDetails where BillNo='" & BillNo & "'"
            SqlDel = SqlDel & " ;Delete from TrnBillMain where BillNo='" & BillNo & "'"
            SqlDel = SqlDel & " ;Delete from Im_CurrentStock where refNo='" & BillNo & "'"
            SqlDel = SqlDel & " ;Update M_FormGeneration Set ChallanNo='',LastModified='',SoldBy='WR',Fcode='" & SoldCode & "',ActiveStatus='N',Remarks='' where ChallanNo='" & BillNo & "'"
            SqlDel = SqlDel & " ;Delete from TrnFormGeneration where InvoiceNo='" & BillNo & "'"
            SqlDel = SqlDel & " ;Delete from TrnVoucher where refNo='" & BillNo & "'"
            SqlDel = SqlDel & " ;Delete from M_CouponSalesDetail where RefNo='" & BillNo & "'"
            MyWs.FireQuery(SqlDel, DsnName, UserName, Passw)
            MsgBox("Bill Not Saved", MsgBoxStyle.Information, "Billing")
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox("Erro In Rollback Process: " & vbNewLine & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Prints the saved bill. It joins the detail, header and product master rows for BillNo and
    ''' takes the net payable, form number and party name from the first row. If the bill has no
    ''' rows, Rows(0) throws.
    ''' </summary>
    Private Sub PrintReport()

        Dim Amt As Double
        Dim dsprint, ds As New DataSet
        Dim sqlSer As String
        Dim PIER, gTax, gRate As Double

        Dim sqlStr As String = "Select A.BillNo,b.PartyName,Convert(Varchar,A.BillDate ,6) as BillDate, A.SoldBy, A.FormNo, " _
                               & "A.ProductId, A.ProductName, A.BatchNo, Cast(A.Qty as Numeric(18,0))as Qty, A.Rate, A.BVValue, " _
                               & "A.NetAmount,b.Series as Series,a.TaxAmount As TaxAmount, B.DisCount As TotalDiscount, B.NetPayable As NetPayable, " _
                               & "B.Amount As Amount,b.RndOff as RndOff, A.BV, B.BVValue As NetBV,C.Mrp As Mrp,C.DP As DP,a.Tax as Tax " _
                               & "From TrnBillDetails As A, TrnBillMain As B,M_ProductMaster as c " _
                               & "Where A.BillNo = B.BillNo  And A.ProductId = C.ProdId and A.BillNo = '" & BillNo & "'"

        MyWs.RetrData(dsprint, "TrnBillDetails", sqlStr, DsnName, UserName, Passw)
        Amt = dsprint.Tables("TrnBillDetails").Rows(0)("NetPayable")
        ' The amount in words is built from the header's NetPayable, which is the same on every
        ' joined row.
        AmtInWords = AmountInWords(Amt)
        IdNo = dsprint.Tables("TrnBillDetails").Rows(0)("FormNo")
        DName = dsprint.Tables("TrnBillDetails").Rows(0)("PartyName")
        ' Only LId 2, LId 3 and LId 7 or above print. Any other LId retrieves the data and prints
        ' nothing.
        If LId = 2 Or LId = 3 Or LId >= 7 Then
            Dim report As New rptSmallBill
            report.SetDataSource(dsprint.Tables("TrnBillDetails"))
            ' The parameters are set by position, so their order must match the order of the
            ' report's parameter fields.
            With report
                .SetParameterValue(0, SoldName)
                .SetParameterValue(1, SoldAdd)
                .SetParameterValue(2, IdNo)
                .SetParameterValue(3, TinNo)
                .SetParameterValue(4, DName)
                .SetParameterValue(5, AmtInWords)
            End With

            ' Prints one copy, not collated, of page 1 only.
            report.PrintToPrinter(1, False, 1, 1)
        End If
    End Sub

    Private Sub NoUseCode()

    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal. For example, ab'c
    ''' becomes ab''c.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function


End Class
