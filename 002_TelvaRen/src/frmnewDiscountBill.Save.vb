Imports System.Threading
Imports TelvaRen.modCon
Imports TelvaRen.ModCode
Imports TelvaRen.modObj
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Data.OleDb
Partial Public Class frmnewDiscountBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one bill in a fixed order. It first checks the bill against two minimums. It then
    ''' writes the TempBillMain row and clears any TrnBillDetails and Im_CurrentStock rows already
    ''' filed under the bill number. Next it saves the TrnBillMain row, then one detail row and two
    ''' stock rows per grid line, and a TrnVoucher row for some LId and GroupId values. If an
    ''' exception is thrown after the checks, the catch block deletes rows carrying BillNo from five
    ''' tables.
    ''' </summary>
    Private Sub SaveRecord()
        Dim strSql, Remarks, Sstring, cn, PayMode, No As String
        Dim N, I As Integer
        Dim CnValue As Double
        Dim dsnew, dsMain As DataSet
        Dim Mstatus, ErrStr As String
        Dim I1 As Integer
        Dim MaxBv As Double
        ' BillNo, SBillNo and FType are read below but are not assigned in this method, so these
        ' two calls must run before any SQL text is built.
        GenerateBillNo()
        GetFtype()
        Dim DTable As DataTable = New DataTable()
        dsnew = New DataSet()
        dsMain = New DataSet()
        Try

            ' MBillAmt is the MinAmt loaded by GetDiscountAmt, and it is multiplied by the count
            ' typed in txtCnt. For example, 500 × 3 gives a minimum of 1500. CDbl throws on empty
            ' or non-numeric text, which sends control to the catch block.
            MaxBv = (MBillAmt * CDbl(txtCnt.Text))

            ' lblVValue holds the VValue that GetDiscountAmt read from M_MaxDiscount, so the BV
            ' minimum follows the same master row as the amount minimum.
            CnValue = CDbl(lblVValue.Text)
            strSql = "Select * from TrnBillMain where BillNo='" & Replace(txtBillNo.Text, "'", "''") & "'"
            MyWs.RetrData(dsMain, "TrnBillMain", strSql, DsnName, UserName, Passw)
            ' This checks the number typed in txtBillNo, not the BillNo field. If that number
            ' already exists in TrnBillMain, a new number is generated.
            If dsMain.Tables("TrnBillMain").Rows.Count > 0 Then
                GenerateBillNo()
            End If
            With dtInward
                ' N sets how many grid lines the detail loop visits (rows 1 to N-2). With 5 rows
                ' and an empty first cell on the current row rw, N is 5 and rows 1 to 3 are saved.
                ' If that cell is filled, N is 6 and rows 1 to 4 are saved.
                If dtInward.Cell(rw, 1).Text = "" Then
                    N = dtInward.Rows
                Else
                    N = (dtInward.Rows) + 1
                End If
                ' FormNo is only written to TempBillMain. TrnBillMain and TrnBillDetails take
                ' FormNo straight from txtCustId whatever the group.
                If GroupId = 6 Then
                    FormNo = txtCustId.Text
                Else
                    FormNo = 0
                End If

                ' Both minimum checks run before anything is written, so an early exit leaves the
                ' database untouched. The exit restores the Save button and cursor because
                ' cmbSave_Click may have disabled the button.
                If CDbl(txtTotalAmt.Text) < MaxBv Then
                    MsgBox("Please Billing at list " & MaxBv & " Rs.", MsgBoxStyle.Information)
                    dtInward.Focus()
                    cmbSave.Enabled = True
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                ' The total BV must reach VValue. For example, a BV of 80 against a VValue of 100
                ' stops the save here.
                If CDbl(txtTotBv.Text) < CnValue Then
                    MsgBox("Please Billing at list " & CnValue & " BV.", MsgBoxStyle.Information)
                    dtInward.Focus()
                    cmbSave.Enabled = True
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            End With

            ' The delete and the insert go in one batch keyed on BillNo, so saving the same number
            ' again replaces the TempBillMain row instead of adding a second one. Every value, the
            ' numeric ones included, is sent as a quoted string.
            Sstring = "Delete from TempBillMain where BillNo in('" & BillNo & "');" & "Insert into TempBillMain(BillNo,SBillNo,BillDate,SoldBy,FCode,FormNo,TotalBv,TotalKitBv,Amount,TaxAmount,TotalAmount,SessId,BvTransfer)Values("

            Sstring = Sstring & " '" & BillNo & "','" & SBillNo & "','" & Format(ServerDate, "dd-MMM-yyyy") & "',"
            Sstring = Sstring & " '" & modObj.SoldCode & "','" & Replace(txtCustId.Text, "'", "''") & "','" & FormNo & "','" & CDbl(txtTotBv.Text) & "',"
            Sstring = Sstring & " '" & CDbl(txtTotKitBv.Text) & "','" & CDbl(txtTotalAmt.Text) & "',"
            Sstring = Sstring & "'" & CDbl(txtTax.Text) & "','" & CDbl(txtPayable.Text) & "','" & SessId & "','N')"

            MyWs.FireQuery(Sstring, DsnName, UserName, Passw)

            ' These two deletes remove detail and stock rows left by an earlier attempt with this
            ' number, so the loop below can add them again without duplicates.
            cn = "Delete from TrnBillDetails where BillNo='" & BillNo & "'"
            MyWs.FireQuery(cn, DsnName, UserName, Passw)

            Sstring = "Delete from Im_CurrentStock where RefNo='" & BillNo & "'"
            MyWs.FireQuery(Sstring, DsnName, UserName, Passw)
            ' The same query serves two purposes: its result gives the schema for NewRow, and
            ' SaveData receives it as the select it saves against.
            strSql = "Select * from TrnBillMain Where ActiveStatus='Y' and BillNo='" & Replace(txtBillNo.Text, "'", "''") & "' "
            MyWs.RetrData(dsnew, "TrnBillMain", strSql, DsnName, UserName, Passw)
            ' DTR is a field shared with the detail loop below, and it is reassigned there for
            ' each grid line.
            DTR = dsnew.Tables("TrnBillMain").NewRow
            With DTR
                .Item("BillNo") = txtBillNo.Text

                .Item("SBillNo") = SBillNo
                .Item("BillDate") = Format(Get_ServerDate(), "dd-MMM-yyyy")
                .Item("Ctype") = "S"


                .Item("SoldBy") = modObj.SoldCode

                .Item("Fcode") = UCase(txtCustId.Text)
                .Item("FormNo") = txtCustId.Text
                .Item("PartyName") = txtCName.Text
                .Item("Ftype") = FType
                .Item("SupplierId") = SupplierId

                .Item("ChDDNo") = 0
                .Item("ChDate") = Format(Get_ServerDate(), "dd-MMM-yyyy")
                .Item("ChAmt") = 0
                .Item("BankName") = ""


                .Item("JType") = cmbProduct.Text


                ' Unit and DcNo both store the VValue threshold.
                .Item("Unit") = lblVValue.Text

                .Item("TaxAmount") = CDbl(txtTax.Text)

                ' A positive card amount is stored as its text as typed. Anything else stores 0.
                If CDbl(txtCardAmt.Text) > 0 Then
                    .Item("DiscountAmt") = txtCardAmt.Text
                Else
                    .Item("DiscountAmt") = 0
                End If
                .Item("KitBvValue") = CDbl(txtTotKitBv.Text)
                ' BvValue keeps only the BV above the threshold. For example, a total BV of 120
                ' with a VValue of 100 stores 20, and DcNo stores 100.
                .Item("BvValue") = CDbl(txtTotBv.Text) - CDbl(lblVValue.Text)
                .Item("DcNo") = CDbl(lblVValue.Text)
                .Item("Remarks") = txtRemarks.Text
                .Item("NetPayable") = CDbl(txtPayable.Text)
                .Item("Amount") = CDbl(txtTotalAmt.Text)
                .Item("BillType") = "D"

                PayMode = "Cash"

                .Item("PayMode") = PayMode

                .Item("SessId") = SessId

                .Item("BvTransfer") = "N"
                .Item("ActiveStatus") = "Y"
                .Item("RecTimeStamp") = Now
                .Item("RndOff") = txtRndOff.Text
            End With

            ' The new row is added only when no active row exists for this bill number. Otherwise
            ' DTR stays detached and the existing row is left as it was.
            If dsnew.Tables("TrnBillMain").Rows.Count = 0 Then
                DTR.Item("BillNo") = txtBillNo.Text
                dsnew.Tables("TrnBillMain").Rows.Add(DTR)
            Else
                DTR.Item("BillNo") = txtBillNo.Text
            End If


            ' A failure reported through ErrStr at this point returns without the catch-block
            ' cleanup. The detail loop throws instead, so its failures do get cleaned up.
            MyWs.SaveData(dsnew, "TrnBillMain", strSql, DsnName, UserName, Passw, ErrStr)
            If ErrStr <> "" Then
                MsgBox(ErrStr)
                cmbSave.Enabled = True
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            ' The loop reuses the form field rw, which GenerateSeries reads as the current row.
            ' After the loop, rw is N-1, and cmbSave_Click moves focus to row rw + 1.
            For rw = 1 To N - 2
                ' Qty must be set before GenerateSeries runs, because that method uses it as the
                ' TOP count of forms to assign.
                Qty = dtInward.Cell(rw, 8).IntegerValue
                strSql = "Select * from TrnBillDetails where BillNo='" & Replace(txtBillNo.Text, "'", "''") & "'" & _
                        "and ProductId='" & Replace(dtInward.Cell(rw, 1).Text, "'", "''") & "' and BatchNo='" & Replace(dtInward.Cell(rw, 2).Text, "'", "''") & "' "
                ' A fresh DataSet for each line means the saved table holds only this line's new
                ' row.
                dsnew = New DataSet
                dsnew.Reset()
                MyWs.RetrData(dsnew, "TrnBillDetails", strSql, DsnName, UserName, Passw)
                ' CntSeries is cleared for each line so a value from an earlier line is not
                ' written into this one.
                CntSeries = ""
                DTR = dsnew.Tables("TrnBillDetails").NewRow
                With DTR
                    .Item("BillNo") = txtBillNo.Text
                    .Item("SBillNo") = SBillNo
                    .Item("BillDate") = Format(Get_ServerDate(), "dd-MMM-yyyy")
                    .Item("SupplierId") = SupplierId
                    .Item("SoldBy") = modObj.SoldCode

                    .Item("Ftype") = FType

                    .Item("FCode") = UCase(txtCustId.Text)
                    .Item("FormNo") = txtCustId.Text
                    ' Grid columns in use here: 1 product id, 2 batch, 4 name, 6 rate, 7 BV, 8
                    ' quantity, 9 and 10 BV value, 11 tax, 12 net amount, 13 tax amount, 15 flag.
                    .Item("ProductId") = UCase(dtInward.Cell(rw, 1).Text)
                    .Item("ProductName") = UCase(dtInward.Cell(rw, 4).Text)
                    .Item("BatchNo") = UCase(dtInward.Cell(rw, 2).Text)
                    .Item("Qty") = dtInward.Cell(rw, 8).IntegerValue
                    .Item("Rate") = dtInward.Cell(rw, 6).DoubleValue
                    .Item("Bv") = dtInward.Cell(rw, 7).DoubleValue
                    ' Column 15 set to "Y" takes the BV value from column 10 and marks the line
                    ' IsKitBv "Y". Any other value takes column 9 and marks it "N".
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

                    ' The product id is upper-cased before the comparison, so "ec101" also gets
                    ' BillFor "N".
                    If UCase(dtInward.Cell(rw, 1).Text) <> "EC101" Then
                        .Item("BillFor") = "D"
                    Else
                        .Item("BillFor") = "N"
                    End If


                    ' GenerateSeries checks column 15 of row rw again itself, and it depends on rw
                    ' and Qty both being set for this line.
                    If dtInward.Cell(rw, 15).Text = "Y" Then
                        GenerateSeries(dtInward.Cell(rw, 1).Text)
                    End If

                    .Item("Series") = CntSeries
                End With

                DTR.Item("BillNo") = txtBillNo.Text
                dsnew.Tables("TrnBillDetails").Rows.Add(DTR)
                ' Throwing here, rather than exiting, lets the catch block delete everything
                ' already written for this bill.
                MyWs.SaveData(dsnew, "TrnBillDetails", strSql, DsnName, UserName, Passw, ErrStr)
                If ErrStr <> "" Then
                    Throw New Exception(ErrStr)
                End If

                ' Each line writes a pair of stock rows under the bill number. The first has
                ' SupplierCode set to the seller, FCode set to the customer, a positive quantity
                ' and SType "O". The second swaps the two codes, negates the quantity and uses
                ' SType "I". A quantity of 4 gives +4 and -4, so summing by FCode lowers the
                ' seller's stock by 4.
                strSql = "Insert Into Im_CurrentStock(SupplierCode,RefNo,StockDate,FCode,ProdID,BatchCode,Qty,STYpe,Remarks,ActiveStatus) Values("
                strSql = strSql & "'" & modObj.SoldCode & "', "
                strSql = strSql & "'" & Replace(txtBillNo.Text, "'", "''") & "',"
                strSql = strSql & "'" & Format(Get_ServerDate(), "dd-MMM-yyyy") & "',"
                strSql = strSql & "'" & UCase(Replace(txtCustId.Text, "'", "''")) & "',"
                strSql = strSql & "'" & UCase(Trim(Replace(dtInward.Cell(rw, 1).Text, "'", "''"))) & "',"
                strSql = strSql & "'" & UCase(Replace(dtInward.Cell(rw, 2).Text, "'", "''")) & "',"
                strSql = strSql & "'" & dtInward.Cell(rw, 8).IntegerValue & "',"
                strSql = strSql & " '" & UCase("O") & "',"
                strSql = strSql & "'Billing',"
                strSql = strSql & "'Y')"

                No = "Insert Into Im_CurrentStock(SupplierCode,RefNo,StockDate,FCode,ProdID,BatchCode,Qty,STYpe,Remarks,ActiveStatus) Values("
                No = No & "'" & UCase(Replace(txtCustId.Text, "'", "''")) & "', "
                No = No & "'" & Replace(txtBillNo.Text, "'", "''") & "',"
                No = No & "'" & Format(Get_ServerDate(), "dd-MMM-yyyy") & "',"
                No = No & "'" & UCase(modObj.SoldCode) & "',"
                No = No & "'" & UCase(Trim(Replace(dtInward.Cell(rw, 1).Text, "'", "''"))) & "',"
                No = No & "'" & UCase(Replace(dtInward.Cell(rw, 2).Text, "'", "''")) & "',"
                No = No & " '" & -dtInward.Cell(rw, 8).IntegerValue & "',"
                No = No & " '" & UCase("I") & "',"
                No = No & "'Billing',"
                No = No & "'Y')"

                MyWs.FireQuery(strSql, DsnName, UserName, Passw)
                MyWs.FireQuery(No, DsnName, UserName, Passw)
            Next
            dsnew = New DataSet()
            dsnew.Reset()
            ' A voucher is written only for these LId values, and only when GroupId is 6 and a
            ' card amount was entered. Its Amount is the payable total, not the card amount, and
            ' its voucher number is the Code read after MaxCode.
            If LId = 1 Or LId = 2 Or LId = 3 Or LId = 4 Or LId = 8 Or LId = 10 Then
                If GroupId = 6 And CDbl(txtCardAmt.Text) > 0 Then
                    MaxCode("TrnVoucher", "VoucherNo")
                    strSql = "Insert Into TrnVoucher(voucherNo,VoucherDate,DrTo,CrTo,Amount,Narration,RefNo)Values(" & Code & ",'" & _
                           Format(Get_ServerDate(), "dd-MMM-yyyy") & "','" & Replace(txtCustId.Text, "'", "''") & "','" & _
                           modObj.SoldCode & "'," & CDbl(txtPayable.Text) & ",'Billing','" & BillNo & "')"

                    MyWs.FireQuery(strSql, DsnName, UserName, Passw)
                End If
            End If

            ' On success the user may print. A new bill number is then generated and the inputs
            ' are cleared for the next bill.
            MsgBox("Record Saved and BillNo is: " & BillNo)
            Dim DrUpdate As DialogResult
            DrUpdate = MsgBox("Print Bill", MsgBoxStyle.YesNo)
            If DrUpdate = DialogResult.Yes Then
                PrintReport()
            End If
            cmbSave.Enabled = True

            Me.Cursor = Cursors.Default

            GenerateBillNo()
            cmbSave.Enabled = True
            Clear()
            Me.Cursor = Cursors.Default
        Catch Ex As Exception
            MsgBox(Ex.Message)
            MyWs.FireQuery("Delete from TrnBillDetails where BillNo='" & BillNo & "'", DsnName, UserName, Passw)
            MyWs.FireQuery("Delete from TrnBillMain where BillNo='" & BillNo & "'", DsnName, UserName, Passw)
            MyWs.FireQuery("Delete from Im_CurrentStock where refNo='" & BillNo & "'", DsnName, UserName, Passw)
            MyWs.FireQuery("Delete from TrnVoucher where RefNo='" & BillNo & "'", DsnName, UserName, Passw)
            MyWs.FireQuery("Delete from TempVoucher where RefNo='" & BillNo & "'", DsnName, UserName, Passw)
            MsgBox("Bill Not Saved", MsgBoxStyle.Information, "Billing")
            Me.Cursor = Cursors.Default
            cmbSave.Enabled = True
            txtCustId.Focus()
            Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Resets the header inputs and the grid after a save, whether it succeeded or failed.
    ''' </summary>
    Private Sub Clear()

        txtCName.Text = ""
        txtCustId.Text = ""
        txtTax.Text = ""
        txtTotBv.Text = ""
        txtTotalAmt.Text = ""
        txtTotKitBv.Text = ""
        txtPayable.Text = ""
        txtRndOff.Text = ""
        txtNetPayable.Text = ""

        txtCardAmt.Text = ""
        txtCashAmt.Text = ""
        txtTAmt.Text = ""
        txtCnt.Text = ""
        txtRemarks.Text = ""

        GridClear(2, 15, dtInward)

    End Sub
    ''' <summary>
    ''' Returns False when the party code is empty, or when MyFlag (set outside this method) is
    ''' False. The first failing check shows its message and the others are skipped.
    ''' </summary>
    Private Function ValidateData() As Boolean
        Dim I As Integer
        If txtCustId.Text = "" Then
            MsgBox("Please Enter Party Name", MsgBoxStyle.Information, "SOBM..Billing")
            txtCustId.Focus()
            ValidateData = False
            Me.Cursor = System.Windows.Forms.Cursors.Default
        ElseIf MyFlag = False Then
            MsgBox("Please enter Product Code")
            ValidateData = False
            Me.Cursor = System.Windows.Forms.Cursors.Default
        Else
            ValidateData = True
        End If
    End Function


    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' After OK the form waits three seconds before saving. For LId 1 with GroupId 2 to 8, the
    ''' button stays enabled, and after the save a grid row is added and focus goes to row rw + 1,
    ''' using the rw left by SaveRecord's loop. In every other case the button is disabled first,
    ''' and SaveRecord re-enables it on each exit.
    ''' </summary>
    Private Sub cmbSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbSave.Click
        Me.Cursor = Cursors.WaitCursor
        Dim MyResult As MsgBoxResult
        MyResult = MsgBox("Are you sure you want to Save this Bill", MsgBoxStyle.OkCancel)
        If MyResult = MsgBoxResult.Ok Then
            System.Threading.Thread.Sleep(3000)
            If LId = 1 And GroupId >= 2 And GroupId <= 8 Then
                SaveRecord()
                dtInward.Rows += 1
                dtInward.Focus()
                dtInward.Cell(rw + 1, 1).SetFocus()
                Me.Cursor = Cursors.Default
            Else
                cmbSave.Enabled = False
                SaveRecord()
            End If

        Else
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Both radio buttons run the same steps: enable the party fields and focus the customer id.
    ''' </summary>
    Private Sub rbWith_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbWith.Click
        txtCustId.Enabled = True
        txtCName.Enabled = True
        txtRemarks.Enabled = True
        txtCustId.Focus()
    End Sub

    Private Sub rbWithout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbWithout.Click
        txtCustId.Enabled = True
        txtCName.Enabled = True
        txtRemarks.Enabled = True
        txtCustId.Focus()
    End Sub

    ''' <summary>
    ''' Reads the first M_MaxDiscount row with ProdId '0' for package MemKitId, and sets the
    ''' MaxDiscount, VValue and MBillAmt fields. SaveRecord uses these as its minimums. With no row,
    ''' all three become 0, so both minimum checks pass, and the function returns False. The labels
    ''' are refreshed in both cases, and lblVValue is what SaveRecord reads back.
    ''' </summary>
    Private Function GetDiscountAmt(ByVal DiscountProdId As String) As Boolean
        Dim fdx As DataSet
        Dim strSql As String
        fdx = New DataSet()
        strSql = "Select * from M_MaxDiscount where ProdId='0' And PackageId=" & MemKitId & ""
        MyWs.RetrData(fdx, "M_MaxDiscount", strSql, DsnName, UserName, Passw)
        If fdx.Tables("M_MaxDiscount").Rows.Count > 0 Then
            MaxDiscount = fdx.Tables("M_MaxDiscount").Rows(0)("MaxDiscount")
            VValue = fdx.Tables("M_MaxDiscount").Rows(0)("VValue")
            MBillAmt = fdx.Tables("M_MaxDiscount").Rows(0)("MinAmt")
            GetDiscountAmt = True
        Else
            VValue = 0
            MBillAmt = 0
            MaxDiscount = 0
            GetDiscountAmt = False
        End If
        lblVValue.Text = VValue
        lblBillAmt.Text = MBillAmt
        LblMaxDiscount.Text = MaxDiscount
    End Function


    ''' <summary>
    ''' The result is loaded under the table name M_MaxDiscount even though it comes from
    ''' M_SpecialProductDiscount. When no row matches, SpecialMaxDiscount keeps its previous value.
    ''' </summary>
    Private Sub GetSpecialDiscountAmt(ByVal SpecialDiscountProdId As String)
        Dim fdx As DataSet
        Dim strSql As String
        fdx = New DataSet()
        strSql = "Select * from M_SpecialProductDiscount where ProdId='" & Replace(SpecialDiscountProdId, "'", "''") & "'"
        MyWs.RetrData(fdx, "M_MaxDiscount", strSql, DsnName, UserName, Passw)
        If fdx.Tables("M_MaxDiscount").Rows.Count > 0 Then
            SpecialMaxDiscount = fdx.Tables("M_MaxDiscount").Rows(0)("MaxDiscount")
        End If
    End Sub
    ''' <summary>
    ''' Groups this seller's bills by party and net payable, and sorts the groups by their highest
    ''' SBillNo. The TOP 1 row therefore shows the party, amount and highest BillNo of the group
    ''' holding the latest SBillNo.
    ''' </summary>
    Private Sub GetLastBill()
        Dim DS As DataSet
        Dim Sql As String
        Dim DtReceipts As DataTable = New DataTable()
        Dim DataView As DataTable = New DataTable()
        DS = New DataSet()
        If LId = 1 Then
            Sql = "Select Top 1 PartyName,Netpayable,Max(BillNo) as BillNo from TrnBillMain where SoldBy='" & SoldBy & "' " & _
                       " Group By PartyName,Netpayable Order By Max(SBillNo) Desc"
        Else
            Sql = "Select Top 1 PartyName,Netpayable,Max(BillNo) as BillNo from TrnBillMain where SoldBy='" & SoldBy & "' " & _
                      "Group By PartyName,Netpayable Order By Max(SBillNo) Desc"
        End If
        Try
            MyWs.RetrData(DS, "TrnBillMain", Sql, DsnName, UserName, Passw)
            If DS.Tables("TrnBillMain").Rows.Count > 0 Then
                lblBNo.Text = DS.Tables("TrnBillMain").Rows(0).Item("BillNo")
                lblPName.Text = DS.Tables("TrnBillMain").Rows(0).Item("PartyName")
                lblPayable.Text = DS.Tables("TrnBillMain").Rows(0).Item("NetPayable")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' tm only starts tm2 at a 100 ms interval. The blinking comes from tm1 and tm2 enabling each
    ''' other.
    ''' </summary>
    Private Sub tm_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tm.Tick
        tm2.Enabled = True
        tm2.Interval = 100
    End Sub

    ''' <summary>
    ''' Turns the labels white and enables tm2. Each tick adds 50 ms to tm1's own interval, so the
    ''' blink slows over time.
    ''' </summary>
    Private Sub tm1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tm1.Tick
        tm1.Interval += 50
        lblTo.ForeColor = Color.White
        lblBMsg.ForeColor = Color.White
        lblAmount.ForeColor = Color.White
        lblBNo.ForeColor = Color.White
        lblAmount.ForeColor = Color.White
        lblTo.ForeColor = Color.White
        lblPName.ForeColor = Color.White
        lblPayable.ForeColor = Color.White
        tm2.Enabled = True
    End Sub

    ''' <summary>
    ''' Red is set and then mostly overwritten with black in the same tick, so only lblBMsg stays
    ''' red. The timer then hands back to tm1, and each pass adds 50 ms, for example 100, then 150,
    ''' then 200 ms.
    ''' </summary>
    Private Sub tm2_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tm2.Tick
        tm2.Interval += 50
        lblBMsg.ForeColor = Color.Red
        lblTo.ForeColor = Color.Red
        lblAmount.ForeColor = Color.Red
        lblPName.ForeColor = Color.Red
        lblPayable.ForeColor = Color.Red

        lblBNo.ForeColor = Color.Black
        lblPName.ForeColor = Color.Black
        lblTo.ForeColor = Color.Black
        lblAmount.ForeColor = Color.Black
        lblPayable.ForeColor = Color.Black
        tm2.Enabled = False
        tm1.Enabled = True
    End Sub
End Class
