Partial Class FrmMasterBilling
    Inherits System.Windows.Forms.Form

    Private value As String
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TxtProdVoucher As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtCouponDisc As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtRemainVoucherAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtNoOfCoupons As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtCouponAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtNetPayable As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtNetPay As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TxtEMoney As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents TxtAvailEMoney As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtEnterEMoney As NewTexBoxControl.BISPLTextBox
    Friend WithEvents ChkBxEMoney As System.Windows.Forms.CheckBox
    Friend WithEvents ChkByEMoney As System.Windows.Forms.CheckBox
    Friend WithEvents ChkByCDiscount As System.Windows.Forms.CheckBox
    Friend WithEvents ChkByPVoucher As System.Windows.Forms.CheckBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalPV As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents ChkByCash As System.Windows.Forms.CheckBox
End Class
