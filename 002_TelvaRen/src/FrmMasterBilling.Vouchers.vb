' Works out the voucher, Veldato Money and discount-coupon amounts on the billing form and how
' much is left to pay. Each calculation reads the form's text boxes, treats a blank box as 0, and
' checks the entry against its own ceiling. It then adds the product voucher, coupon discount and
' Veldato Money together and compares the sum with the net payable amount. If the sum is too large
' it clears the offending entry; otherwise it writes payable minus the sum into TxtNetPay.
' CheckDiscount calls GetDiscountAmt to fill MaxDiscount, VValue, MBillAmt and lblAvalBal, which
' Calculate_VoucherValue then relies on for its limits.
Partial Public Class FrmMasterBilling
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the entered product voucher (txtCrLimit) against the available balance (txtBal) and
    ''' shows the remainder. With IsProdVoucher set, a blank or zero voucher also unchecks the
    ''' product-voucher box. The Text-to-Double conversion of txtCrLimit is implicit, so non-numeric
    ''' text raises a conversion error here.
    ''' </summary>
    Private Sub Cal_VaucherAmt(ByVal IsProdVoucher As Boolean)
        Dim BalAmt As Double
        Dim CouponDiscountValue As Double
        Dim ProdVoucherValue As Double
        Dim CrLimit As Double ' Credit Limit
        Dim EMoneyValue As Double
        Dim AdjustEMoneyValue As Double

        If txtBal.Text = "" Then
            BalAmt = 0
            txtBal.Text = 0
        Else
            BalAmt = CDbl(txtBal.Text)
        End If

        If txtCrLimit.Text = "" Then
            CrLimit = 0
        Else
            CrLimit = txtCrLimit.Text
        End If

        ' Skipped when the voucher box is blank, so TxtRemainVoucherAmt keeps its old value in
        ' that case.
        If txtCrLimit.Text <> "" Then
            If CrLimit > BalAmt Then
                MsgBox("Voucher Amount Can't be greater than Available Balance.", MsgBoxStyle.OkOnly)
                txtCrLimit.Text = 0
                txtCrLimit.Focus()
            Else
                TxtRemainVoucherAmt.Text = BalAmt - CrLimit
            End If
        End If

        If IsProdVoucher = True Then
            If txtCrLimit.Text = "" OrElse CDbl(txtCrLimit.Text) = 0 Then 'If PVoucher disbalepfor 0 amount
                txtCrLimit.Text = 0
                ChKBxProdVoucher.Checked = False
            End If
        End If

        ' Splits the payable amount between card and cash, with the card part capped at the
        ' balance. For example, payable 1500 and balance 1000 give cash 500 and card 1000. When
        ' payable is at most the balance, the card takes the whole net payable.
        txtCashAmt.Text = 0
        If txtPayable.Text = "" Then txtPayable.Text = 0
        If txtNetPayable.Text = "" Then txtNetPayable.Text = 0

        If CDbl(txtPayable.Text) <= CDbl(txtBal.Text) Then
            txtCardAmt.Text = CDbl(txtNetPayable.Text)
        Else
            txtCashAmt.Text = CDbl(txtPayable.Text) - CDbl(txtBal.Text)
            txtCardAmt.Text = CDbl(txtPayable.Text) - CDbl(txtCashAmt.Text)
        End If

        TxtProdVoucher.Text = txtCrLimit.Text
        If TxtEMoney.Text = "" Then
            EMoneyValue = 0
            TxtEMoney.Text = 0
        Else
            EMoneyValue = CDbl(TxtEMoney.Text)
        End If
        If TxtProdVoucher.Text = "" Then
            ProdVoucherValue = 0
            TxtProdVoucher.Text = 0
        Else
            ProdVoucherValue = CDbl(TxtProdVoucher.Text)
        End If
        If TxtCouponDisc.Text = "" Then
            CouponDiscountValue = 0
            TxtCouponDisc.Text = 0
        Else
            CouponDiscountValue = CDbl(TxtCouponDisc.Text)
        End If
        ' The three deductions together may not exceed net payable. For example, voucher 200,
        ' coupon 300 and Veldato Money 100 against net payable 500 is rejected, and both the
        ' voucher and the coupon are reset to 0.
        AdjustEMoneyValue = ProdVoucherValue + CouponDiscountValue + EMoneyValue
        If AdjustEMoneyValue > CDbl(txtNetPayable.Text) Then
            MsgBox("Please Adjust Voucher Amount.", MsgBoxStyle.Information)
            txtCrLimit.Text = 0
            TxtCouponDisc.Text = 0
            txtCrLimit.Focus()
        Else
            TxtNetPay.Text = CDbl(txtPayable.Text) - AdjustEMoneyValue
        End If
    End Sub
    ''' <summary>
    ''' Does the same as Cal_VaucherAmt for Veldato Money, checking TxtEnterEMoney against
    ''' TxtAvailEMoney. It shows no remaining amount. An over-limit total clears only the Veldato
    ''' Money entry, not the voucher or coupon.
    ''' </summary>
    Private Sub Cal_EMoneyAmt(ByVal IsProdVoucher As Boolean)
        Dim AvailableEMoney As Double
        Dim CouponDiscountValue As Double
        Dim ProdVoucherValue As Double
        Dim EnterEMoney As Double
        Dim EMoneyValue As Double
        Dim AdjustEMoneyValue As Double

        If TxtAvailEMoney.Text = "" Then
            AvailableEMoney = 0
            TxtAvailEMoney.Text = 0
        Else
            AvailableEMoney = CDbl(TxtAvailEMoney.Text)
        End If

        If TxtEnterEMoney.Text = "" Then
            EnterEMoney = 0
        Else
            EnterEMoney = TxtEnterEMoney.Text
        End If

        If TxtEnterEMoney.Text <> "" Then
            If EnterEMoney > AvailableEMoney Then
                MsgBox("Veldato Money Can't be greater than Available Balance.", MsgBoxStyle.OkOnly)
                TxtEnterEMoney.Text = 0
                TxtEnterEMoney.Focus()
            End If
        End If
        If IsProdVoucher = True Then
            If TxtEnterEMoney.Text = "" OrElse CDbl(TxtEnterEMoney.Text) = 0 Then 'If PVoucher disbalepfor 0 amount
                TxtEnterEMoney.Text = 0
                ChkBxEMoney.Checked = False
            End If
        End If

        ' The cash/card split here uses the available Veldato Money as the card ceiling, in place
        ' of txtBal. txtNetPayable is not defaulted in this method, so it must already hold a
        ' number.
        txtCashAmt.Text = 0
        If txtPayable.Text = "" Then txtPayable.Text = 0
        If CDbl(txtPayable.Text) <= CDbl(TxtAvailEMoney.Text) Then
            txtCardAmt.Text = CDbl(txtNetPayable.Text)
        Else
            txtCashAmt.Text = CDbl(txtPayable.Text) - CDbl(TxtAvailEMoney.Text)
            txtCardAmt.Text = CDbl(txtPayable.Text) - CDbl(txtCashAmt.Text)
        End If
        ' Copies the confirmed entry into TxtEMoney, the field that the other two calculations
        ' read as their Veldato Money term.
        TxtEMoney.Text = TxtEnterEMoney.Text
        If TxtEMoney.Text = "" Then
            EMoneyValue = 0
            TxtEMoney.Text = 0
        Else
            EMoneyValue = CDbl(TxtEMoney.Text)
        End If
        If TxtProdVoucher.Text = "" Then
            ProdVoucherValue = 0
            TxtProdVoucher.Text = 0
        Else
            ProdVoucherValue = CDbl(TxtProdVoucher.Text)
        End If
        If TxtCouponDisc.Text = "" Then
            CouponDiscountValue = 0
            TxtCouponDisc.Text = 0
        Else
            CouponDiscountValue = CDbl(TxtCouponDisc.Text)
        End If
        AdjustEMoneyValue = ProdVoucherValue + CouponDiscountValue + EMoneyValue
        If AdjustEMoneyValue > CDbl(txtNetPayable.Text) Then
            MsgBox("Please Adjust Veldato Money.", MsgBoxStyle.Information)
            TxtEnterEMoney.Text = 0
            TxtEMoney.Text = 0
            TxtEnterEMoney.Focus()
        Else
            TxtNetPay.Text = CDbl(txtPayable.Text) - AdjustEMoneyValue
        End If
    End Sub
    ''' <summary>
    ''' Loads the discount limits through GetDiscountAmt. If no limit row exists it returns False
    ''' and leaves the labels alone. Otherwise it sums CardAmount over unreceived FType 'M' bills
    ''' for FormNo and shows that sum as the discount already used, with the maximum minus that sum
    ''' as available.
    ''' </summary>
    Private Function CheckDiscount(ByVal FormNo As Integer) As Boolean
        Dim dsC As DataSet = New DataSet
        Dim q As String
        Dim TotalDisc As Double
        If GetDiscountAmt(MemKitId) = False Then Return False
        q = "Select IsNull(Sum(CardAmount),0) as Disc from TrnBillMain Where IsReceive='N' And FType='M' And FormNo='" & FormNo & "'"
        TotalDisc = MyWs.GetData(q, DsnName, UserName, Passw)
        Label5.Visible = True
        lblDisc.Text = TotalDisc
        lblAvalBal.Text = CDbl(LblMaxDiscount.Text) - TotalDisc
        Label8.Visible = True
        lblAvalBal.Visible = True
        CheckDiscount = True
        ' Caps the display when the used amount is over the maximum. For example, max 500 and used
        ' 650 give available 0 instead of -150, with used shown as 500, and IsUsed_TotalCouponDisc
        ' set.
        If Val(TotalDisc) > Val(LblMaxDiscount.Text) Then
            IsUsed_TotalCouponDisc = True
            lblAvalBal.Text = 0
            lblDisc.Text = Val(LblMaxDiscount.Text)
        Else
            IsUsed_TotalCouponDisc = False
        End If
    End Function
    ''' <summary>
    ''' Only the first matching row is read, with ProdId fixed at '0' and PackageId taken from Val
    ''' of the argument, so non-numeric text looks up package 0. MinAmt goes into MBillAmt, the
    ''' minimum billing per coupon. All three limits fall back to 0 when no row matches. The labels
    ''' are updated in either case.
    ''' </summary>
    Private Function GetDiscountAmt(ByVal DiscountProdId As String) As Boolean
        Dim strQry As String
        Dim DsBV As DataSet = New DataSet
        strQry = "Select * From M_MaxDiscount Where ProdId='0' And PackageId=" & Val(DiscountProdId) & ""
        MyWs.RetrData(DsBV, "M_MaxDiscount", strQry, DsnName, UserName, Passw)
        If DsBV.Tables("M_MaxDiscount").Rows.Count > 0 Then
            MaxDiscount = CDbl(DsBV.Tables("M_MaxDiscount").Rows(0)("MaxDiscount"))
            VValue = CDbl(DsBV.Tables("M_MaxDiscount").Rows(0)("VValue"))
            MBillAmt = CDbl(DsBV.Tables("M_MaxDiscount").Rows(0)("MinAmt"))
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
    ''' Recalculates on every keystroke but skips the minimum-billing check, which runs only on
    ''' Leave.
    ''' </summary>
    Private Sub TxtNoOfCoupons_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNoOfCoupons.TextChanged
        Calculate_VoucherValue(False)
    End Sub

    Private Sub TxtNoOfCoupons_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNoOfCoupons.Leave
        Calculate_VoucherValue(True)
    End Sub

    ''' <summary>
    ''' Converts the coupon count into a coupon value of VValue times the count, and a required bill
    ''' of MBillAmt times the count. It checks these against the payable amount, the available
    ''' discount and net payable, then reduces txtTotBv by the coupon value. Setting
    ''' TxtNoOfCoupons.Text to a new value raises TextChanged, so each reset below runs this method
    ''' again with IsLeaveEvnt False.
    ''' </summary>
    Private Sub Calculate_VoucherValue(ByVal IsLeaveEvnt As Boolean)
        Dim vBV, NVal, PayAmt, NoOfCpn, CouponAmt As Double
        Dim ProdVoucherValue As Double
        Dim CpnDisc As Double
        Dim CouponDiscountValue As Double
        Dim VoucherDiscountValue As Double
        Dim EMoneyValue As Double

        Try
            vBV = MBillAmt
            NVal = VValue
            PayAmt = CDbl(txtPayable.Text)
            If TxtNoOfCoupons.Text = "" Or Val(TxtNoOfCoupons.Text) = 0 Then
                NoOfCpn = 0
                TxtCouponAmt.Text = 0
                TxtCouponDisc.Text = 0
                lblBillAmt.Text = vBV
                lblVValue.Text = NVal
            Else
                NoOfCpn = CDbl(TxtNoOfCoupons.Text)
            End If
            lblBillAmt.Text = vBV * NoOfCpn

            ' On Leave, a zero count unchecks the coupon box and stops here. A positive count must
            ' be covered by the payable amount. For example, MinAmt 1000 and 3 coupons need a
            ' payable of at least 3000, so a payable of 2500 resets everything and hides the
            ' product voucher panel.
            If IsLeaveEvnt = True Then
                If TxtNoOfCoupons.Text = "" Or Val(TxtNoOfCoupons.Text) = 0 Then
                    TxtNoOfCoupons.Text = 0
                    ChKBxCouponDisc.Checked = False
                    Exit Sub
                ElseIf CDbl(TxtNoOfCoupons.Text) > 0 Then
                    If PayAmt < CDbl(lblBillAmt.Text) Then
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
                    End If
                End If
            End If
            If Val(TxtNoOfCoupons.Text) > 0 Then
                lblBillAmt.Text = MBillAmt * NoOfCpn
                lblVValue.Text = VValue * CDbl(TxtNoOfCoupons.Text)
                TxtCouponAmt.Text = lblVValue.Text
                ' lblAvalBal comes from CheckDiscount, so coupon value is limited to the discount
                ' still unused. For example, VValue 100 and 3 coupons give 300, which is rejected
                ' when only 250 is available.
                If Val(lblVValue.Text) > Val(lblAvalBal.Text) Then
                    MsgBox("Voucher Value Can't be greater than Available Discount.", MsgBoxStyle.Critical, "Please check")
                    txtTotBv.Text = Bv
                    TxtNoOfCoupons.Text = 0
                    TxtCouponAmt.Text = 0
                    TxtCouponDisc.Text = 0
                    lblBillAmt.Text = vBV
                    lblVValue.Text = NVal
                    TxtNoOfCoupons.Text = 0
                    TxtNoOfCoupons.Focus()
                End If
            Else
                lblBillAmt.Text = MBillAmt
                lblVValue.Text = VValue
                TxtCouponDisc.Text = 0
            End If
            If Val(TxtCouponAmt.Text) = 0 Then CouponAmt = 0 Else CouponAmt = CDbl(TxtCouponAmt.Text)

            ' The product voucher is reread from txtCrLimit, so the total reflects the current
            ' voucher entry even if Cal_VaucherAmt has not run since it changed.
            TxtProdVoucher.Text = txtCrLimit.Text
            TxtCouponDisc.Text = CouponAmt
            If TxtEMoney.Text = "" Then
                EMoneyValue = 0
                TxtEMoney.Text = 0
            Else
                EMoneyValue = CDbl(TxtEMoney.Text)
            End If
            If TxtProdVoucher.Text = "" Then
                ProdVoucherValue = 0
                TxtProdVoucher.Text = 0
            Else
                ProdVoucherValue = CDbl(TxtProdVoucher.Text)
            End If
            If TxtCouponDisc.Text = "" Then
                CouponDiscountValue = 0
                TxtCouponDisc.Text = 0
            Else
                CouponDiscountValue = CDbl(TxtCouponDisc.Text)
            End If
            'Adjustable Amt
            If txtTotBv.Text = "" Then txtTotBv.Text = 0

            ' txtTotBv always restarts from Bv before the coupon value is taken off, and it is
            ' clamped at 0. For example, Bv 250 less a coupon of 300 shows 0.
            If CDbl(TxtCouponAmt.Text) = 0 Then
                txtTotBv.Text = Bv
            Else
                txtTotBv.Text = Bv
                txtTotBv.Text = CDbl(txtTotBv.Text) - CDbl(TxtCouponAmt.Text)
            End If
            If CDbl(txtTotBv.Text) < 0 Then txtTotBv.Text = 0

            Dim AdjustEMoneyValue As Double = ProdVoucherValue + CouponDiscountValue + EMoneyValue
            If AdjustEMoneyValue > CDbl(txtNetPayable.Text) Then
                MsgBox("Please Adjust Discount Coupon.", MsgBoxStyle.Information)
                txtTotBv.Text = Bv
                TxtNoOfCoupons.Text = 0
                TxtCouponAmt.Text = 0
                TxtCouponDisc.Text = 0
                TxtNoOfCoupons.Focus()
            Else
                TxtNetPay.Text = CDbl(txtPayable.Text) - AdjustEMoneyValue
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
