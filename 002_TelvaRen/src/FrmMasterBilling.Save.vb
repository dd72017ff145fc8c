Imports System.Data.SqlClient
Partial Public Class FrmMasterBilling
    Inherits System.Windows.Forms.Form

#Region "SaveRecord"

    ''' <summary>
    ''' Saves the bill on screen in a fixed order: a session check, payment-mode defaulting,
    ''' minimum-amount and coupon checks, bill number and FType, then stock and data validation. It
    ''' then writes TempBillMain, deletes and rewrites the detail and stock rows, writes the header,
    ''' and writes voucher or coupon rows depending on GroupId and LId. On success it shows the bill
    ''' number and sends an SMS. Any exception in the main Try deletes every row keyed by BillNo.
    ''' Afterwards the form is cleared for the next bill.
    ''' </summary>
    Private Sub SaveRecord()
        Dim strsql, Message As String
        Dim SaveMsg As String
        Dim Adp As SqlDataAdapter
        Dim Cb As SqlCommandBuilder
        Dim cmd As SqlCommand
        Dim boxno As Integer
        Dim SDis As Double
        Dim InsQry As String
        Dim sqlQuery As String
        Dim WhtSqlQry As String
        Dim i, OrderNo As Integer
        Dim BillFor, BT As String
        Dim Amount As Double
        Dim Narr As String

        ' The check runs only when LId is 2 or more. GetValid is given the drive serial number and
        ' SoldCode. A False result shows its messages and closes the whole application instead of
        ' only leaving this method.
        If LId >= 2 Then
            If MyWs.GetValid(modCon.GetDriveSerialNumber(""), SoldCode, Message) = False Then
                MsgBox("Software has been logged in from elsewhere,plz check")
                If Message <> "" Then
                    MsgBox(Message)
                End If
                Application.Exit()
                Exit Sub
            End If
        End If

        'chk by cash is checked or not
        If ChKBxProdVoucher.Checked = False And ChKBxCouponDisc.Checked = False And ChkBxEMoney.Checked = False And ChkByCash.Checked = False Then
            ' When none of the four payment boxes is ticked, cash is selected. The BillType
            ' branches further down look only at the coupon, voucher and e-money boxes, so ticking
            ' cash does not change the code chosen there.
            ChkByCash.Checked = True
        End If

        ' A payable below MinBillAmt stops here, before GenerateBillNo runs, so no bill number is
        ' used and nothing is written.
        If txtPayable.Text < MinBillAmt Then
            MsgBox(MinBillMsg)
            Exit Sub
        End If
        'Autogenerate BillNo
        If GenerateBillNo() = "" Then Exit Sub
        'Get FType
        GetFtype()
        'End
        Dim dt As New DataTable
        Dim SCntr, RCntr, PCntr As New SqlCommand
        Dim RS1, rs2 As New DataSet
        ' BT, Amount and Narr start empty or zero because each is set inside only one payment-mode
        ' branch. A combination that matches no branch keeps these values.
        BT = ""
        Amount = 0
        Narr = ""
        If GroupId = 6 Then
            ' For GroupId 6 with coupons entered, the payable must reach lblBillAmt. For example,
            ' with lblBillAmt 1000 and a payable of 800, the save is refused. The totals and
            ' limits are put back from Bv, VValue, MBillAmt and MaxDiscount, and the coupon
            ' entries are cleared so the user enters them again.
            If TxtNoOfCoupons.Text > 0 Then
                If CDbl(txtPayable.Text) < CDbl(lblBillAmt.Text) Then
                    MsgBox("Please Billing at least " & lblBillAmt.Text & " Rs.", MsgBoxStyle.Information)
                    txtTotBv.Text = Bv
                    lblVValue.Text = VValue
                    lblBillAmt.Text = MBillAmt
                    LblMaxDiscount.Text = MaxDiscount
                    TxtNoOfCoupons.Text = 0
                    TxtCouponAmt.Text = 0
                    TxtCouponDisc.Text = 0
                    ChKBxCouponDisc.Checked = False
                    PnlProdVoucher.Visible = False
                    TxtNoOfCoupons.Focus()
                    Exit Sub
                End If
            End If
        End If

        'Is Stock Available or not
        If ValidateStock() = True Then
            ' ValidateData runs only after ValidateStock passes. A failure in ValidateData leaves
            ' through the inner Else, and a failure in ValidateStock leaves through the outer
            ' Else. In both cases nothing has been written.
            If ValidateData() = True Then
                'Check Bill No
                strsql = "Select SbillNo from TrnBillMain where SBillNo=" & SBillNo & " and SoldBy='" & SoldCode & "'"
                MyWs.RetrData(rs2, "TrnBillMain", strsql, DsnName, UserName, Passw)
                ' If SBillNo is already used by this SoldCode, it is raised by exactly one and
                ' BillNo is rebuilt as Pfx/SoldCode/SBillNo. For example, with Pfx "A", SoldCode
                ' "S1" and a taken 15, BillNo becomes "A/S1/16". The new number is not checked
                ' again.
                If rs2.Tables("TrnBillMain").Rows.Count > 0 Then
                    SBillNo = SBillNo + 1
                    BillNo = Pfx & "/" & SoldCode & "/" & SBillNo
                Else
                    SBillNo = SBillNo
                    BillNo = Pfx & "/" & SoldCode & "/" & SBillNo
                End If

                'End
                'Save on TempBillMain
                If dtInward.Cell(rw, 1).Text = "" Then
                    OrderNo = dtInward.Rows
                Else
                    OrderNo = dtInward.Rows + 1
                End If
                ' FormNo links the bill to MemFormNo only for GroupId 6. Every other group stores
                ' 0.
                If GroupId = 6 Then
                    FormNo = MemFormNo
                Else
                    FormNo = 0
                End If
                ' Deleting and inserting in one batch keeps a single TempBillMain row per BillNo
                ' when the same bill is saved again. An error here is only shown, and the save
                ' carries on.
                strsql = "Delete from TempBillMain where BillNo in('" & BillNo & "');" _
                       & "Insert into TempBillMain(BillNo,SBillNo,BillDate,SoldBy,FCode,FormNo,TotalBv,TotalKitBv,Amount," _
                       & "TaxAmount,TotalAmount,SessId,BvTransfer)Values(" _
                       & " '" & BillNo & "','" & SBillNo & "','" & Format(dtpBillDate.Value, "dd-MMM-yyyy") & "'," _
                       & " '" & SoldCode & "','" & Replace(txtPartyCode.Text, "'", "''") & "','" & FormNo & "','" & CDbl(txtTotBv.Text) & "'," _
                       & " '" & CDbl(txtTotKitBv.Text) & "','" & CDbl(txtTotalAmt.Text) & "'," _
                       & "'" & CDbl(txtTax.Text) & "','" & CDbl(txtPayable.Text) & "','" & SessId & "','N')"
                Try
                    MyWs.FireQuery(strsql, DsnName, UserName, Passw)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                'Make Delete Query For TrnBillDetails
                strsql = "Delete from TrnBillDetails where BillNo='" & BillNo & "'"
                MyWs.FireQuery(strsql, DsnName, UserName, Passw)
                'End
                'Make Delete Query For StockDetails
                WhtSqlQry = "Delete from Im_CurrentStock where RefNo='" & BillNo & "'"
                MyWs.FireQuery(WhtSqlQry, DsnName, UserName, Passw)
                'End
                Try

                    'For ReSaving TrnBillDetails
                    For rw = 1 To OrderNo - 2
                        'Find Balance Qty
                        Qty = dtInward.Cell(rw, 8).IntegerValue

                        'BatchUpdation
                        sqlQuery = "Select * from TrnBillDetails where BillNo='" & BillNo & "'and ProductId='" & Replace(dtInward.Cell(rw, 2).Text, "'", "''") & "'" _
                                        & " and BatchNo='" & Replace(dtInward.Cell(rw, 3).Text, "'", "''") & "'"
                        ' A fresh DataSet is used for each grid row. The select gives SaveData the
                        ' table layout and receives the new row. After the delete above it
                        ' normally returns no rows.
                        RS1 = New DataSet
                        RS1.Reset()
                        MyWs.RetrData(RS1, "TrnBillDetails", sqlQuery, DsnName, UserName, Passw)
                        ' CntSeries is cleared for each row so that a row without a kit stores an
                        ' empty Series instead of the value from the previous kit row.
                        ' GenerateSeries is called only when column 15 is "Y".
                        CntSeries = ""
                        'End
                        'Saving Code Starts
                        DTR = RS1.Tables("TrnBillDetails").NewRow()
                        With DTR
                            .Item("BillNo") = BillNo
                            .Item("SBillNo") = SBillNo
                            .Item("BillDate") = Me.dtpBillDate.Value
                            .Item("SupplierId") = SupplierId
                            .Item("SoldBy") = SoldCode
                            .Item("Ftype") = FType
                            .Item("FCode") = UCase(txtPartyCode.Text)
                            If (GroupId = 6) Then
                                .Item("FormNo") = MemFormNo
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
                            ' Column 15 set to "Y" marks a kit line. Such a line takes BvValue
                            ' from column 10 and IsKitBv "Y". Any other value takes column 9 and
                            ' "N", and the same flag decides whether GenerateSeries runs below.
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
                            ' Detail lines always carry a Discount of 0. Payment-mode amounts are
                            ' stored only on the header.
                            .Item("Discount") = 0
                            .Item("NetAmount") = dtInward.Cell(rw, 12).DoubleValue
                            If dtInward.Cell(rw, 15).Text = "Y" Then
                                GenerateSeries(dtInward.Cell(rw, 1).Text)
                            End If
                            .Item("Series") = CntSeries
                            .Item("BillFor") = dtInward.Cell(rw, 16).Text
                        End With
                        DTR("BillNo") = BillNo
                        RS1.Tables("TrnBillDetails").Rows.Add(DTR)
                        MyWs.SaveData(RS1, "TrnBillDetails", sqlQuery, DsnName, UserName, Passw, SaveMsg)
                        ' A non-empty SaveMsg ends the whole save at this row. Later rows, the
                        ' header and the vouchers are not written, and the Catch block does not
                        ' run because no exception is raised.
                        If SaveMsg <> "" Then
                            MsgBox(SaveMsg)
                            Exit Sub
                        End If
                        'Saving Code Ends
                        Dim sqlUpdt1, sqlUpdt2 As String
                        ' Each sold line writes two mirrored Im_CurrentStock rows. The first has
                        ' SupplierCode SoldCode, FCode as the party, a positive Qty and SType "O".
                        ' The second swaps the two codes, negates Qty and uses SType "I". For a
                        ' Qty of 3 that gives +3 "O" and -3 "I". Both rows carry RefNo BillNo so
                        ' the deletes above and in the Catch can find them.
                        sqlUpdt1 = "Insert Into Im_CurrentStock(SupplierCode,RefNo,StockDate,FCode,ProdID,BatchCode,Qty,STYpe,Remarks,ActiveStatus) Values("
                        sqlUpdt1 = sqlUpdt1 & "'" & SoldCode & "', "
                        sqlUpdt1 = sqlUpdt1 & "'" & BillNo & "',"
                        sqlUpdt1 = sqlUpdt1 & "'" & Format(Me.dtpBillDate.Value, "dd-MMM-yyyy") & "',"
                        sqlUpdt1 = sqlUpdt1 & "'" & UCase(Replace(txtPartyCode.Text, "'", "''")) & "',"
                        sqlUpdt1 = sqlUpdt1 & "'" & UCase(Trim(Replace(dtInward.Cell(rw, 1).Text, "'", "''"))) & "',"
                        sqlUpdt1 = sqlUpdt1 & "'" & UCase(Replace(dtInward.Cell(rw, 2).Text, "'", "''")) & "',"
                        sqlUpdt1 = sqlUpdt1 & "'" & CStr(dtInward.Cell(rw, 8).IntegerValue) & "',"
                        sqlUpdt1 = sqlUpdt1 & " '" & UCase("O") & "',"
                        sqlUpdt1 = sqlUpdt1 & "'" & "Billing" & "',"
                        sqlUpdt1 = sqlUpdt1 & "'" & "Y" & "')"

                        sqlUpdt2 = "Insert Into Im_CurrentStock(SupplierCode,RefNo,StockDate,FCode,ProdID,BatchCode,Qty,STYpe,Remarks,ActiveStatus) Values("
                        sqlUpdt2 = sqlUpdt2 & "'" & UCase(Replace(txtPartyCode.Text, "'", "''")) & "', "
                        sqlUpdt2 = sqlUpdt2 & "'" & BillNo & "',"
                        sqlUpdt2 = sqlUpdt2 & "'" & Format(Me.dtpBillDate.Value, "dd-MMM-yyyy") & "',"
                        sqlUpdt2 = sqlUpdt2 & "'" & UCase(SoldCode) & "',"
                        sqlUpdt2 = sqlUpdt2 & "'" & UCase(Trim(Replace(dtInward.Cell(rw, 1).Text, "'", "''"))) & "',"
                        sqlUpdt2 = sqlUpdt2 & "'" & UCase(Replace(dtInward.Cell(rw, 2).Text, "'", "''")) & "',"
                        sqlUpdt2 = sqlUpdt2 & " '" & CStr(-dtInward.Cell(rw, 8).IntegerValue) & "',"
                        sqlUpdt2 = sqlUpdt2 & " '" & UCase("I") & "',"
                        sqlUpdt2 = sqlUpdt2 & "'" & "Billing" & "',"
                        sqlUpdt2 = sqlUpdt2 & "'" & "Y" & "')"

                        MyWs.FireQuery(sqlUpdt1, DsnName, UserName, Passw)
                        MyWs.FireQuery(sqlUpdt2, DsnName, UserName, Passw)
                    Next

                    RS1 = New DataSet
                    RS1.Reset()
                    ' The header select is filtered on ActiveStatus 'Y' and BillNo. Its row count
                    ' decides below whether the new header row is added.
                    strsql = "Select * from TrnBillMain where ActiveStatus='Y' and BillNo='" & BillNo & "' "
                    MyWs.RetrData(RS1, "TrnBillMain", strsql, DsnName, UserName, Passw)
                    DTR = RS1.Tables("TrnBillMain").NewRow()
                    With DTR
                        .Item("BillNo") = BillNo
                        .Item("SBillNo") = SBillNo
                        .Item("BillDate") = Format(Me.dtpBillDate.Value, "dd-MMM-yyyy")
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
                        ' The CardAmount set here is replaced further down by the coupon discount
                        ' value, because that assignment runs later on the same row.
                        If GroupId = 6 Then
                            .Item("FormNo") = MemFormNo
                            .Item("cardAmount") = CDbl(txtCardAmt.Text)
                        Else
                            .Item("FormNo") = 0
                            .Item("CardAmount") = 0
                        End If
                        .Item("TaxAmount") = CDbl(txtTax.Text)
                        ' Discount starts at 0 and is overwritten below with the e-money amount,
                        ' or 0 when that box is empty.
                        .Item("Discount") = 0
                        .Item("KitBvValue") = CDbl(txtTotKitBv.Text)
                        .Item("BvValue") = CDbl(txtTotBv.Text)
                        .Item("PvValue") = CDbl(TxtTotalPV.Text)
                        .Item("NetPayable") = CDbl(TxtNetPay.Text)
                        .Item("Amount") = CDbl(txtTotalAmt.Text)

                        ' The three boxes decide PayMode, the BillType code (D coupon, V voucher,
                        ' E e-money, C cash), Amount and the narration. For example, a voucher of
                        ' 200 with e-money of 50 gives "V,E" and an Amount of 250. Voucher with
                        ' coupon but without e-money matches no branch. In that case BillType
                        ' stays unset, BT stays empty and Amount stays 0.
                        If ChKBxCouponDisc.Checked = True And ChKBxProdVoucher.Checked = False And ChkBxEMoney.Checked = False Then
                            BillFor = "Coupon Discount"
                            BT = "D"
                            .Item("BillType") = BT
                            Narr = "Coupon Discount"
                            Amount = TxtCouponDisc.Text
                        ElseIf ChKBxProdVoucher.Checked = True And ChKBxCouponDisc.Checked = False And ChkBxEMoney.Checked = False Then
                            BillFor = "Voucher"
                            Narr = "Voucher"
                            BT = "V"
                            .Item("BillType") = BT
                            Amount = TxtProdVoucher.Text
                        ElseIf ChKBxProdVoucher.Checked = True And ChKBxCouponDisc.Checked = True And ChkBxEMoney.Checked = True Then
                            BillFor = "Voucher,Coupon Discount,Veldato Money"
                            Narr = "Voucher,Coupon Discount And Veldato Money"
                            BT = "V,D,E"
                            .Item("BillType") = BT
                            Amount = CDbl(TxtProdVoucher.Text) + CDbl(TxtCouponDisc.Text) + CDbl(TxtEMoney.Text)
                        ElseIf ChKBxProdVoucher.Checked = True And ChKBxCouponDisc.Checked = False And ChkBxEMoney.Checked = True Then
                            BillFor = "Voucher,Veldato Money"
                            Narr = "Voucher And Veldato Money"
                            BT = "V,E"
                            .Item("BillType") = BT
                            Amount = CDbl(TxtProdVoucher.Text) + CDbl(TxtEMoney.Text)
                        ElseIf ChKBxProdVoucher.Checked = False And ChKBxCouponDisc.Checked = True And ChkBxEMoney.Checked = True Then
                            BillFor = "Coupon Discount,Veldato Money"
                            Narr = "Coupon Discount And Veldato Money"
                            BT = "D,E"
                            .Item("BillType") = BT
                            Amount = CDbl(TxtCouponDisc.Text) + CDbl(TxtEMoney.Text)
                        ElseIf ChKBxProdVoucher.Checked = False And ChKBxCouponDisc.Checked = False And ChkBxEMoney.Checked = True Then
                            BillFor = "Veldato Money"
                            Narr = "Veldato Money"
                            BT = "E"
                            .Item("BillType") = BT
                            Amount = TxtEMoney.Text
                        ElseIf ChKBxProdVoucher.Checked = False And ChKBxCouponDisc.Checked = False And ChkBxEMoney.Checked = False Then
                            BillFor = "Cash"
                            Narr = "Cash"
                            Amount = 0
                            BT = "C"
                            .Item("BillType") = BT
                        End If
                        ' The header columns hold the payment amounts as follows: CardAmount holds
                        ' the coupon discount, DiscountAmt holds the product voucher and Discount
                        ' holds the e-money. An empty box stores 0.
                        If TxtCouponDisc.Text = "" Then
                            .Item("CardAmount") = 0
                        Else
                            .Item("CardAmount") = CDbl(TxtCouponDisc.Text)
                        End If
                        If TxtProdVoucher.Text = "" Then
                            .Item("DiscountAmt") = 0
                        Else
                            .Item("DiscountAmt") = CDbl(TxtProdVoucher.Text)
                        End If
                        If TxtEMoney.Text = "" Then
                            .Item("Discount") = 0
                        Else
                            .Item("Discount") = CDbl(TxtEMoney.Text)
                        End If
                        .Item("PayMode") = BillFor
                        ' The prefixed Narr becomes the Narration of the GroupId 6 voucher written
                        ' below.
                        Narr = "Billing Through " & Narr

                        .Item("SessId") = SessId
                        .Item("BvTransfer") = "N"
                        .Item("ActiveStatus") = "Y"
                        .Item("RndOff") = txtRndOff.Text
                        .Item("BillTo") = "M"
                    End With


                    ' The new header row is added only when no active header with this BillNo
                    ' exists. If one exists, DTR stays detached, so SaveData has no new header row
                    ' to insert.
                    If (RS1.Tables("TrnBillMain").Rows.Count = 0) Then
                        DTR("BillNo") = BillNo
                        RS1.Tables("TrnBillMain").Rows.Add(DTR)
                    Else
                        DTR("BillNo") = BillNo
                    End If
                    ' The SaveMsg returned by this call is not checked, so the voucher postings
                    ' run whatever it says.
                    MyWs.SaveData(RS1, "TrnBillMain", strsql, DsnName, UserName, Passw, SaveMsg)

                    ' LId 4 combined with GroupId 2, 3, 7 or 8 skips every voucher and coupon
                    ' posting. The bill then consists only of the header, the details and the
                    ' stock rows.
                    If LId = 4 And (GroupId = 2 Or GroupId = 3 Or GroupId = 8 Or GroupId = 7) Then

                    Else
                        '----Automatic Voucher Generation on Billing (Wholesaler)
                        If LId >= 1 Then
                            ' For GroupId 6, any non-cash mode writes one TrnVoucher for the
                            ' combined Amount. It debits MemFormNo, credits SoldCode, uses BT as
                            ' AccDocType and uses the party code as AccRemark. Code is the value
                            ' left after MaxCode runs.
                            If GroupId = 6 And (ChKBxProdVoucher.Checked = True Or ChKBxCouponDisc.Checked = True Or ChkBxEMoney.Checked = True) Then
                                MaxCode("TrnVoucher", "VoucherNo")
                                strsql = "Insert Into TrnVoucher(VoucherNo,VoucherDate,DepoCode,DrTo,CrTo,Amount,Narration,RefNo,AccDocType,AccRemark)Values(" & Code & ",'" & Format(Me.dtpBillDate.Value, "dd-MMM-yyyy") & "','" & DepoCode & "','" & MemFormNo & "','" & SoldCode & "'," & Amount & ",'" & Narr & "','" & BillNo & "','" & BT & "','" & Replace(txtPartyCode.Text, "'", "''") & "')"
                                MyWs.FireQuery(strsql, DsnName, UserName, Passw)
                            End If
                            ' Coupon sale rows store negative amounts: a voucher of 200 writes
                            ' -200 with AType "V", and e-money writes its own row with "E".
                            ' Voucher and e-money together write both rows. A coupon discount
                            ' alone writes no row here.
                            If GroupId = 6 And (ChKBxProdVoucher.Checked = True And ChkBxEMoney.Checked = True) Then
                                strsql = "Insert Into M_CouponSalesDetail(SessId,FormNo,Amount,RefNo,BillDate,FCode,Ftype,Remarks,RecTimeStamp,AType)" _
                                       & "Values(" & SessId & "," & MemFormNo & "," & -TxtProdVoucher.Text & ",'" & BillNo & "','" & Format(Me.dtpBillDate.Value, "dd-MMM-yyyy") & "','" & SoldCode & "','" & FType & "','Purchase Through Voucher','" & Format(System.DateTime.Now, "dd-MMM-yyyy") & "','V')"
                                MyWs.FireQuery(strsql, DsnName, UserName, Passw)
                                strsql = "Insert Into M_CouponSalesDetail(SessId,FormNo,Amount,RefNo,BillDate,FCode,Ftype,Remarks,RecTimeStamp,AType)" _
                                    & "Values(" & SessId & "," & MemFormNo & "," & -TxtEMoney.Text & ",'" & BillNo & "','" & Format(Me.dtpBillDate.Value, "dd-MMM-yyyy") & "','" & SoldCode & "','" & FType & "','Purchase Through Veldato Money','" & Format(System.DateTime.Now, "dd-MMM-yyyy") & "','E')"
                                MyWs.FireQuery(strsql, DsnName, UserName, Passw)
                            ElseIf GroupId = 6 And ChKBxProdVoucher.Checked = True Then
                                strsql = "Insert Into M_CouponSalesDetail(SessId,FormNo,Amount,RefNo,BillDate,FCode,Ftype,Remarks,RecTimeStamp,AType)" _
                                       & "Values(" & SessId & "," & MemFormNo & "," & -TxtProdVoucher.Text & ",'" & BillNo & "','" & Format(Me.dtpBillDate.Value, "dd-MMM-yyyy") & "','" & SoldCode & "','" & FType & "','Purchase Through Voucher','" & Format(System.DateTime.Now, "dd-MMM-yyyy") & "','V')"
                                MyWs.FireQuery(strsql, DsnName, UserName, Passw)
                            ElseIf GroupId = 6 And ChkBxEMoney.Checked = True Then
                                strsql = "Insert Into M_CouponSalesDetail(SessId,FormNo,Amount,RefNo,BillDate,FCode,Ftype,Remarks,RecTimeStamp,AType)" _
                                    & "Values(" & SessId & "," & MemFormNo & "," & -TxtEMoney.Text & ",'" & BillNo & "','" & Format(Me.dtpBillDate.Value, "dd-MMM-yyyy") & "','" & SoldCode & "','" & FType & "','Purchase Through Veldato Money','" & Format(System.DateTime.Now, "dd-MMM-yyyy") & "','E')"
                                MyWs.FireQuery(strsql, DsnName, UserName, Passw)
                            ElseIf (GroupId >= 2 And GroupId <> 6) Then
                                MaxCode("TrnVoucher", "VoucherNo")
                                strsql = "Insert Into TrnVoucher(voucherNo,VoucherDate,DepoCode,DrTo,CrTo,Amount,Narration,RefNo)Values(" & Code & ",'" & Format(Me.dtpBillDate.Value, "dd-MMM-yyyy") & "','" & DepoCode & "','" & Replace(txtPartyCode.Text, "'", "''") & "','" & SoldCode & "'," & CDbl(txtPayable.Text) & ",'" & "Billing" & "','" & BillNo & "')"
                                MyWs.FireQuery(strsql, DsnName, UserName, Passw)
                            End If
                        End If
                        '------------------------

                    End If

                    'End Save TVoucher
                    MsgBox("RecordSaved and BillNo is: " & BillNo)
                    'Send SMS
                    Send_SMS(Trim(BillNo), Trim(SMSPartyName), Trim(SMSMobileNo), Trim(SMSGroupName), Val(txtPayable.Text), Val(txtTotBv.Text))
                    'End Send SMS

                Catch ex As Exception
                    ' Rollback deletes or resets every table keyed to this BillNo, including
                    ' form-generation rows that this method does not write itself. TempBillMain is
                    ' not touched.
                    MsgBox(ex.Message)
                    MyWs.FireQuery("Delete from TrnBillDetails where BillNo='" & BillNo & "'", DsnName, UserName, Passw)
                    MyWs.FireQuery("Delete from TrnBillMain where BillNo='" & BillNo & "'", DsnName, UserName, Passw)
                    MyWs.FireQuery("Delete from Im_CurrentStock where refNo='" & BillNo & "'", DsnName, UserName, Passw)
                    MyWs.FireQuery("Update M_FormGeneration Set ChallanNo='',LastModified='',SoldBy='WR',Fcode='" & SoldCode & "',ActiveStatus='N',Remarks='' where ChallanNo='" & BillNo & "'", DsnName, UserName, Passw)
                    MyWs.FireQuery("Delete from TrnFormGeneration where InvoiceNo='" & BillNo & "'", DsnName, UserName, Passw)
                    MyWs.FireQuery("Delete from TrnVoucher where refNo='" & BillNo & "'", DsnName, UserName, Passw)
                    MyWs.FireQuery("Delete from M_CouponSalesDetail where RefNo='" & BillNo & "'", DsnName, UserName, Passw)
                    MsgBox("Bill Not Saved", MsgBoxStyle.Information, "Billing")
                    ' The cursor is reset here because after the Catch, control still falls
                    ' through to the clearing steps below.
                    Cursor = System.Windows.Forms.Cursors.Default
                End Try
            Else
                Exit Sub
            End If
            ' This point is reached after a successful save and also after a failure caught above.
            ' For GroupId 6 the user is asked about printing in both cases.
            If GroupId = 6 Then
                If MsgBox("Are you sure, you want to print bill.", MsgBoxStyle.YesNo, "Print!!!") = MsgBoxResult.Yes Then
                    Print_Bill()
                End If
            End If
            Clear_AmtCntrol()
            Cursor = System.Windows.Forms.Cursors.Default
            ' A bill number is generated again so the form is ready for the next bill. The
            ' controls are then cleared, and focus returns to the category box.
            GenerateBillNo()
            clear()
            cmbCategory.Focus()
            Exit Sub
        Else
            Exit Sub
        End If

    End Sub
#End Region

End Class
