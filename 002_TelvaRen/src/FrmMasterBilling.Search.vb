' Drives product lookup and payment-mode entry for the billing form. Clicking a button cell in the
' dtInward grid unlocks the search controls. cmdGo runs Search, which builds a prefix-match query,
' fetches rows through MyWs.GetRow and lists them in dtSearch. cmdMove copies the chosen search
' row into row rw of dtInward. The cash/card radios split txtPayable between cash and card. The
' voucher, e-money and coupon checkboxes all route through PayMode_Status, which recomputes
' TxtNetPay; the form-level fields rw, cl, SRw, CardAmt, IsAuth_ID, MemFormNo and GroupId carry
' state between these handlers.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports FlexCell
Imports Interop.MSXML
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports Interop.BisplSobmSCard

Partial Public Class FrmMasterBilling
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the payment area to its starting state: cash selected, the three pay-by options
    ''' unchecked and the coupon, voucher and e-money boxes locked. It also disables the search
    ''' controls until dtInward_ButtonClick reopens them and writes 0 into every amount box, so
    ''' later CDbl calls on them find a number.
    ''' </summary>
    Private Sub Clear_AmtCntrol()
        ChkByCDiscount.Enabled = True
        ChkByEMoney.Enabled = True
        ChkByPVoucher.Enabled = True
        ChkByCash.Checked = True ' by default
        ChkByCDiscount.Checked = False
        ChkByEMoney.Checked = False
        ChkByPVoucher.Checked = False
        ChKBxProdVoucher.Checked = False
        ChKBxCouponDisc.Checked = False
        ChkBxEMoney.Checked = False
        ChKBxProdVoucher.Enabled = False
        ChKBxCouponDisc.Enabled = False
        ChkBxEMoney.Enabled = False
        cmbSave.Enabled = True
        ' CardAmt is subtracted from txtBal in rbByCard_Click, so it must be zeroed here along
        ' with the boxes.
        CardAmt = 0
        txtScard.Visible = False
        cmbCondition.Enabled = False
        txtSearch.Enabled = False
        dtSearch.Enabled = False
        cmdGo.Enabled = False
        cmdMove.Enabled = False
        txtCrLimit.BackColor = Color.WhiteSmoke
        TxtNoOfCoupons.BackColor = Color.WhiteSmoke
        TxtEnterEMoney.BackColor = Color.WhiteSmoke
        TxtPassword.Text = ""
        txtCrLimit.Text = 0
        txtBal.Text = 0
        TxtNoOfCoupons.Text = 0
        TxtEnterEMoney.Text = 0
        TxtAvailEMoney.Text = 0
        txtTotBv.Text = 0
        txtTotalAmt.Text = 0
        txtTax.Text = 0
        txtRndOff.Text = 0
        txtPayable.Text = 0
        TxtProdVoucher.Text = 0
        TxtCouponDisc.Text = 0
        TxtEMoney.Text = 0
        TxtNetPay.Text = 0
        TxtCouponAmt.Text = 0
        TxtTotalPV.Text = 0
    End Sub

    ''' <summary>
    ''' Each failure path shows a message, moves focus, resets the cursor and returns False; the
    ''' checks run in order, so only the first failing one is reported.
    ''' </summary>
    Private Function ValidateData() As Boolean
        Dim i, j As Integer
        If txtPartyName.Text = "" Then
            MsgBox("Please Enter Party Name", MsgBoxStyle.Information, "Billing")
            txtPartyName.Focus()
            ValidateData = False
            Me.Cursor = Cursors.Default
            Exit Function
        End If
        If txtPartyCode.Text = "" Then
            MsgBox("Please Enter Party Name", MsgBoxStyle.Information, "Billing")
            txtPartyName.Focus()
            ValidateData = False
            Me.Cursor = Cursors.Default
            Exit Function
        End If
        ' MyFlag is checked as the product-entry condition; it is set elsewhere on the form.
        If MyFlag = False Then
            MsgBox("Please enter Product Code")
            ValidateData = False
            Me.Cursor = Cursors.Default
            Exit Function
        End If
        ValidateData = True
    End Function

    Private Sub txtPartyName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPartyName.GotFocus
    End Sub

    Private Sub tmCard_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmCard.Tick
    End Sub

    Private Sub cmbCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCategory.SelectedIndexChanged
        GetFtype()
    End Sub

    Private Sub dtInward_MaskError(ByVal Sender As Object, ByVal e As FlexCell.Grid.MaskErrorEventArgs) Handles dtInward.MaskError
    End Sub

    Private Sub dtInward_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtInward.Validating
    End Sub

    Private Sub dtInward_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtInward.Validated
        ' Uses the form-level row rw rather than the cell being left; it warns when column 1 of
        ' that row has a product but column 8 (quantity) is blank.
        If dtInward.Cell(rw, 1).Text <> "" And dtInward.Cell(rw, 8).Text = "" Then
            MsgBox("Please Fill Qty")
        End If
    End Sub

    Private Sub Search(ByVal ProdId As String)
        Dim Qry As String
        Dim Str As String
        Dim i, j, k, cnt As Integer
        Dim Ds As New DataSet
        Dim DT As New DataTable

        ' Only the three listed conditions build a query; any other text in cmbCondition exits
        ' without touching the grid.
        If cmbCondition.Text = "Product Code" Then
            ' Single quotes are doubled so the typed text stays inside the SQL literal, and the
            ' trailing % makes it a prefix match, e.g. ab'c becomes like 'ab''c%'.
            Qry = "Select a.ProdId,b.BatchNo,a.ProductName from M_ProductMaster as a,M_BatchMaster as b where a.ProdId=b.ProdId and a.ProdId like '" & txtSearch.Text.Replace("'", "''") & "%'"
        ElseIf cmbCondition.Text = "Product Name" Then
            Qry = "Select a.ProdId,b.BatchNo,a.ProductName from M_ProductMaster as a,M_BatchMaster as b where a.ProdId=b.ProdId and a.ProductName like '" & txtSearch.Text.Replace("'", "''") & "%'"
        ElseIf cmbCondition.Text = "Show All" Then
            Qry = "Select a.ProdId,b.BatchNo,a.ProductName from M_ProductMaster as a,M_BatchMaster as b where a.ProdId=b.ProdId "
        Else
            Exit Sub
        End If

        Str = MyWs.GetRow(Qry, DsnName, UserName, Passw)
        ' An empty reply from GetRow means no data came back, and the search grid keeps its
        ' previous contents.
        If Str = "" Then Exit Sub
        DT = New DataTable("M_SearchProductMaster")
        ' CreateTable fills DT from the reply string; the table name given here is the key used to
        ' read it back below.
        CreateTable(Str, DT)
        Ds.Tables.Add(DT)

        cnt = 1
        If Ds.Tables("M_SearchProductMaster").Rows.Count > 0 Then
            dtSearch.Focus()
            dtSearch.Cell(SRw, 1).SetFocus()
            For i = 0 To Ds.Tables("M_SearchProductMaster").Rows.Count - 1
                ' Rows is set to the result count plus one, leaving row 0 as the header, so data
                ' goes into rows 1 to count.
                dtSearch.Rows = Ds.Tables("M_SearchProductMaster").Rows.Count + 1
                dtSearch.Cell(cnt, 1).Text = Ds.Tables("M_SearchProductMaster").Rows(i).Item("ProdId")
                dtSearch.Cell(cnt, 2).Text = Ds.Tables("M_SearchProductMaster").Rows(i).Item("BatchNo")
                dtSearch.Cell(cnt, 3).Text = Ds.Tables("M_SearchProductMaster").Rows(i).Item("ProductName")
                cnt = cnt + 1
                ' cnt reaches dtSearch.Rows right after the last result is written, so the jump
                ' fires on the final pass. For example, with 3 results Rows is 4, and after the
                ' third row cnt becomes 4.
                If cnt = dtSearch.Rows Then
                    GoTo A1
                End If
            Next
A1:
        Else
            ' Dropping to 1 row removes earlier results; growing back to 2 leaves a single empty
            ' row to hold the message.
            dtSearch.Rows = 1
            dtSearch.Rows = 2
            dtSearch.Cell(1, 3).Text = "No Product Found,please try again!!"
        End If
    End Sub

    Private Sub LoadItems(ByRef Cmb As ComboBox, ByRef ItemCd() As String)
        Dim Qry As String
        Dim Da As SqlDataAdapter
        Dim Ds As DataSet
        Dim Dt As DataTable
        Dim Str As String
        ' The routine only replaces the caller's array with a single-element one; the combo box is
        ' not filled.
        ReDim ItemCd(0)
    End Sub

    Private Sub dtSearch_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtSearch.GotFocus
        ' Whenever the search grid gains focus, the inward grid's active cell is recorded in
        ' SRw/SCl and focus returns to that cell. At row 0 column 0 it goes to cell (1,1) instead.
        SRw = dtInward.ActiveCell.Row
        SCl = dtInward.ActiveCell.Col
        If SRw = 0 And SCl = 0 Then
            dtInward.Cell(1, 1).SetFocus()
        Else
            dtInward.Cell(SRw, SCl).SetFocus()
        End If
    End Sub

    Private Sub cmdGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGo.Click
        Call Search(txtSearch.Text)
    End Sub

    Private Sub cmbCondition_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbCondition.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSearch.Focus()
        End If
    End Sub

    Private Sub cmdMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMove.Click
        SRw = dtSearch.ActiveCell.Row
        ' Column 1 holds the batch and product joined by a slash, e.g. batch B1 and product P10
        ' give B1/P10; columns 2 to 4 hold product, batch and name separately.
        dtInward.Cell(rw, 1).Text = dtSearch.Cell(SRw, 2).Text & "/" & dtSearch.Cell(SRw, 1).Text
        dtInward.Cell(rw, 2).Text = dtSearch.Cell(SRw, 1).Text
        dtInward.Cell(rw, 3).Text = dtSearch.Cell(SRw, 2).Text
        dtInward.Cell(rw, 4).Text = dtSearch.Cell(SRw, 3).Text
        ' SearchProduct and SearchBatch are set before CheckDuplicate and GetProductName run.
        SearchProduct = dtSearch.Cell(SRw, 1).Text
        SearchBatch = dtSearch.Cell(SRw, 2).Text
        ' If the row is not a duplicate and the product lookup succeeds, the cursor goes to column
        ' 8 for quantity. A duplicate sends it to the column after cl instead.
        If CheckDuplicate() = False Then
            If GetProductName() = True Then
                dtInward.Focus()
                dtInward.Cell(rw, 8).SetFocus()
            End If
        Else
            dtInward.Focus()
            dtInward.Cell(rw, cl + 1).SetFocus()
        End If
    End Sub

    Private Sub dtInward_ButtonClick(ByVal Sender As Object, ByVal e As FlexCell.Grid.ButtonClickEventArgs) Handles dtInward.ButtonClick
        ' A button cell in the inward grid is the only shown place that re-enables the search
        ' controls, which Clear_AmtCntrol disables.
        cmbCondition.Enabled = True
        txtSearch.Enabled = True
        dtSearch.Enabled = True
        cmdGo.Enabled = True
        cmdMove.Enabled = True
        cmbCondition.Focus()
    End Sub

    Private Sub dtSearch_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtSearch.KeyDown
    End Sub

    Private Sub dtSearch_MouseHover(ByVal Sender As Object, ByVal e As System.EventArgs) Handles dtSearch.MouseHover
    End Sub

    Private Sub dtSearch_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dtSearch.MouseWheel
        ' The local SRw hides the form-level field, so hovering or scrolling never changes the row
        ' that cmdMove or Search rely on.
        Dim SRw As Integer = dtSearch.ActiveCell.Row
        ' The tooltip shows the product code of the active search row.
        ToolTip1.SetToolTip(dtSearch, dtSearch.Cell(SRw, 1).Text)
    End Sub

    Private Sub dtSearch_Scroll(ByVal Sender As Object, ByVal e As System.EventArgs) Handles dtSearch.Scroll
        Dim SRw As Integer = dtSearch.ActiveCell.Row
        ToolTip1.SetToolTip(dtSearch, dtSearch.Cell(SRw, 1).Text)
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim Qry As String
        If MsgBox("Are you Sure You want to Delete this Item", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' Both branches delete row rw and recompute totals; only when the first row was
            ' removed is focus put back on cell (1,1).
            If rw = 1 Then
                dtInward.Row(rw).Delete()
                Call CalculateAmount()
                Display()
                dtInward.Focus()
                dtInward.Cell(rw, 1).SetFocus()
            Else
                dtInward.Row(rw).Delete()
                Call CalculateAmount()
                Display()
            End If
        End If
    End Sub

    Private Sub dtInward_LeaveCell(ByVal Sender As Object, ByVal e As FlexCell.Grid.LeaveCellEventArgs) Handles dtInward.LeaveCell
    End Sub

    Private Sub rbByCash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbByCash.Click
        TxtPassword.Text = ""
        ' This handler runs for the cash radio, so the card branch only matters if rbByCard is
        ' still checked when the click arrives.
        If rbByCard.Checked = True Then
            pnlBalance.Visible = True
            TxtPassword.Enabled = True
            TxtPassword.BackColor = Color.White
        Else
            pnlBalance.Visible = False
            TxtPassword.Enabled = False
            TxtPassword.BackColor = Color.WhiteSmoke
        End If
        txtCrLimit.Text = 0
        ' Cash is paid in full, so the cash amount takes the whole payable and the card amount
        ' becomes 0.
        txtCashAmt.Text = txtPayable.Text
        txtCardAmt.Text = 0
        txtPartyName.ReadOnly = False
        txtPartyName.Focus()
        ' Whatever the branch above chose, the balance panel ends up hidden after a cash click.
        pnlBalance.Visible = False
        GetFtype()
    End Sub

    Private Sub rbByCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbByCard.Click
        Dim PBal As Double
        TxtPassword.Text = ""
        If rbByCard.Checked = True Then
            pnlBalance.Visible = True
            TxtPassword.Enabled = True
        Else
            pnlBalance.Visible = False
            TxtPassword.Enabled = False
        End If

        If txtBal.Text = "" Then txtBal.Text = 0
        txtCashAmt.Text = 0
        ' With Option Strict Off the text values are converted implicitly, so the credit box shows
        ' balance minus CardAmt.
        txtCrLimit.Text = txtBal.Text - CardAmt
        If txtPayable.Text = "" Then txtPayable.Text = 0
        ' When the bill exceeds the card balance, nothing is left on the card, so the credit box
        ' is set to 0.
        If CDbl(txtPayable.Text) > CDbl(txtBal.Text) Then
            txtCrLimit.Text = 0
        End If
        If txtNetPayable.Text = "" Then txtNetPayable.Text = 0
        ' Worked case: payable 1500 and balance 1000 give cash 1500-1000=500 and card
        ' 1500-500=1000. With payable 800 and the same balance, the card amount takes
        ' txtNetPayable and cash stays 0.
        If CDbl(txtPayable.Text) <= CDbl(txtBal.Text) Then
            txtCardAmt.Text = CDbl(txtNetPayable.Text)
        Else
            txtCashAmt.Text = txtPayable.Text - txtBal.Text
            txtCardAmt.Text = txtPayable.Text - txtCashAmt.Text
        End If
    End Sub

    Private Sub rbByCash_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbByCash.CheckedChanged
        ' The cash radio hides the balance panel and the card radio shows it; the Click handlers
        ' then adjust it again.
        pnlBalance.Visible = False
    End Sub

    Private Sub rbByCard_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbByCard.CheckedChanged
        pnlBalance.Visible = True
    End Sub

    Private Sub TxtPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPassword.KeyDown
        ' Enter runs the distributor checks (GroupId 6) and then always tabs on, even for other
        ' groups.
        If e.KeyCode = Keys.Enter Then
            'if Group is Distributor 
            If GroupId = 6 Then
                ' Stops only when both name and code are blank; either one alone is enough to
                ' continue.
                If txtPartyName.Text = "" And txtPartyCode.Text = "" Then
                    MsgBox("Please Enter Id No First.", vbCritical, "Please Enter!!!")
                    txtPartyName.Focus()
                    Exit Sub
                End If
                If TxtPassword.Text = "" Then
                    MsgBox("Please Enter Password First.", vbCritical, "Please Enter!!!")
                    TxtPassword.Text = ""
                    TxtPassword.Focus()
                    Exit Sub
                End If
                'if Customer want pay from So.Bal OR E-Money then check Id is Authentic Or not.
                If ChkByPVoucher.Checked = True Or ChkByEMoney.Checked = True Then
                    'Check member is Authentic or not.
                    IsAuth_ID = GetMemberName(txtPartyName.Text)
                End If
            End If
            ' SendKeys moves focus to the next control as if Tab were pressed.
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' IsProdVoucher True handles the voucher and e-money checkboxes together; False handles the
    ''' coupon checkbox. Both paths end by recomputing net pay from the summary boxes.
    ''' </summary>
    Private Sub PayMode_Status(ByVal IsProdVoucher As Boolean)
        Dim TotCDisc, TotEMoney, TotPayByProdV As Double
        Try
            'if Member is failed than Exit.
            If IsAuth_ID = False Then Exit Sub

            'If Customer want to pay by Prod Voucher variable is "IsProdVoucher = TRUE" then  uncheck of checkbox then enabled or disabled textbox
            If IsProdVoucher = True Then
                'if Customer want to pay by Prod-Voucher checkbox is checked true.
                If ChKBxProdVoucher.Checked = True Then
                    ' A checked voucher box opens the amount entry and loads the member's voucher
                    ' balance; an unchecked one zeroes all four voucher boxes.
                    txtCrLimit.Enabled = True
                    'Get Prod-Voucher amt of Member.
                    GetMemberBalance(MemFormNo, "V")
                    txtCrLimit.Focus()
                Else
                    txtCrLimit.Enabled = False
                    ' Writing txtCrLimit raises its TextChanged, so Cal_VaucherAmt(False) runs
                    ' again with the 0.
                    txtCrLimit.Text = 0
                    txtBal.Text = 0
                    TxtProdVoucher.Text = 0
                    TxtRemainVoucherAmt.Text = 0
                End If
                If ChkBxEMoney.Checked = True Then
                    TxtEnterEMoney.Enabled = True
                    ' The "E" request loads the member's e-money balance in the same way "V" loads
                    ' the voucher balance.
                    GetMemberBalance(MemFormNo, "E")
                    TxtEnterEMoney.Focus()
                Else
                    TxtEnterEMoney.Enabled = False
                    TxtEnterEMoney.Text = 0
                    TxtAvailEMoney.Text = 0
                    TxtEMoney.Text = 0
                End If
            Else
                'If Customer want to pay by Coupon Discount then.
                Dim CouponAllowed As Boolean = False
                If ChKBxCouponDisc.Checked = True Then
                    'Check Distributor's joining package is Allow For Coupon Desc.
                    If CheckDiscount(MemFormNo) = False Then
                        MsgBox("Distributor's Joining Package Not Allow For Coupon Discont.", MsgBoxStyle.Exclamation)
                        ' Unchecking here raises ChKBxCouponDisc_CheckedChanged, which re-enters
                        ' this method with the box unchecked and runs the reset branch below.
                        ChKBxCouponDisc.Checked = False
                    Else
                        CouponAllowed = True
                        PnlProdVoucher.Visible = True
                        'Check total Coupon Discont is using or not.
                        If IsUsed_TotalCouponDisc = True Then
                            TxtNoOfCoupons.Enabled = False
                            MsgBox("Total Discount has been used by Distributor.", MsgBoxStyle.Information, "Used!!!")
                            PnlProdVoucher.Visible = False
                            ChKBxCouponDisc.Checked = False
                        Else
                            TxtNoOfCoupons.Enabled = True
                            TxtNoOfCoupons.Focus()
                        End If
                    End If
                End If
                ' This branch runs for an unchecked box, a refused package or a fully used
                ' discount. It hides the coupon panel, zeroes the coupon boxes and restores
                ' txtTotBv to Bv.
                If CouponAllowed = False Then
                    'but Customer are not eligible for Coupon discount then disable this textbox
                    PnlProdVoucher.Visible = False
                    TxtNoOfCoupons.Enabled = False
                    txtTotBv.Text = Bv
                    TxtCouponAmt.Text = 0
                    TxtNoOfCoupons.Text = 0
                    TxtCouponDisc.Text = 0
                End If
            End If
            ' The entered voucher amount and the coupon amount are copied into the summary boxes
            ' that feed the net-pay sum.
            TxtProdVoucher.Text = txtCrLimit.Text
            TxtCouponDisc.Text = TxtCouponAmt.Text
            ' Blank boxes are set to 0 so the CDbl conversions that follow do not throw.
            If TxtAvailEMoney.Text = "" Then TxtAvailEMoney.Text = 0
            If TxtCouponAmt.Text = "" Then TxtCouponAmt.Text = 0
            If txtBal.Text = "" Then txtBal.Text = 0
            If TxtRemainVoucherAmt.Text = "" Then TxtRemainVoucherAmt.Text = 0
            If TxtNoOfCoupons.Text = "" Then TxtNoOfCoupons.Text = 0
            If TxtEMoney.Text = "" Then
                TotEMoney = 0
                TxtEMoney.Text = 0
            Else
                TotEMoney = CDbl(TxtEMoney.Text)
            End If
            If TxtProdVoucher.Text = "" Then
                TotPayByProdV = 0
                TxtProdVoucher.Text = 0
            Else
                TotPayByProdV = CDbl(TxtProdVoucher.Text)
            End If
            If TxtCouponDisc.Text = "" Then
                TotCDisc = 0
                TxtCouponDisc.Text = 0
            Else
                TotCDisc = CDbl(TxtCouponDisc.Text)
            End If
            ' Worked case: payable 2000 with voucher 500, coupon 100 and e-money 300 gives a net
            ' pay of 2000-900=1100.
            Dim TotalPayByEP As Double = TotPayByProdV + TotCDisc + TotEMoney
            'Than Coming to net pay u have to transfers those values which are in right side textboxed to net pay texboxes
            TxtNetPay.Text = CDbl(txtPayable.Text) - TotalPayByEP
        Catch ex As Exception
            ' A non-numeric entry in any converted box ends up here as a message, and the net pay
            ' is left as it was.
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub ChKBxProdVoucher_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChKBxProdVoucher.CheckedChanged
        PayMode_Status(True)
    End Sub
    Private Sub ChkBxEMoney_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBxEMoney.CheckedChanged
        PayMode_Status(True)
    End Sub
    Private Sub ChKBxCouponDisc_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChKBxCouponDisc.CheckedChanged
        ' Coupon discount is recalculated only for distributors (GroupId 6); for other groups the
        ' checkbox changes nothing here.
        If GroupId = 6 Then
            PayMode_Status(False)
        End If
    End Sub
    Private Sub txtCrLimit_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCrLimit.TextChanged
        ' Cal_VaucherAmt gets False while typing and True when focus leaves, so the two cases can
        ' be handled differently.
        Cal_VaucherAmt(False)
    End Sub
    Private Sub txtCrLimit_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCrLimit.Leave
        Cal_VaucherAmt(True)
    End Sub
    Private Sub TxtEnterEMoney_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtEnterEMoney.TextChanged
        ' E-money entry follows the same pattern: False on each keystroke and True on leaving the
        ' box.
        Cal_EMoneyAmt(False)
    End Sub
    Private Sub TxtEnterEMoney_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtEnterEMoney.Leave
        Cal_EMoneyAmt(True)
    End Sub

End Class
