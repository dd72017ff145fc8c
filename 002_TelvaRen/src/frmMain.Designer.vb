<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuTransaction = New System.Windows.Forms.MenuItem
        Me.mnuBilling = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MnuDistributorBilling = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.mnuChallan = New System.Windows.Forms.MenuItem
        Me.mnuOrder = New System.Windows.Forms.MenuItem
        Me.mnuOrderRecv = New System.Windows.Forms.MenuItem
        Me.mnuSalesReturn = New System.Windows.Forms.MenuItem
        Me.mnuGrRecv = New System.Windows.Forms.MenuItem
        Me.mnuGeneralBill = New System.Windows.Forms.MenuItem
        Me.mnuInward = New System.Windows.Forms.MenuItem
        Me.mnuStockReceive = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuEncashment = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MnuLoginAcc = New System.Windows.Forms.MenuItem
        Me.MnuWalletSummary = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MnuPayInctiveSmmry = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MnuPayRequest = New System.Windows.Forms.MenuItem
        Me.mnuRegistration = New System.Windows.Forms.MenuItem
        Me.mnuTaxRegistration = New System.Windows.Forms.MenuItem
        Me.mnuSupplier = New System.Windows.Forms.MenuItem
        Me.mnuBatchRegistration = New System.Windows.Forms.MenuItem
        Me.mnuBarCode = New System.Windows.Forms.MenuItem
        Me.mnuProductRegistration = New System.Windows.Forms.MenuItem
        Me.mnuOffer = New System.Windows.Forms.MenuItem
        Me.mnuReports = New System.Windows.Forms.MenuItem
        Me.mnuProductDetail = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.mnuBillPrint = New System.Windows.Forms.MenuItem
        Me.mnuSmallBill = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.mnuStockReport = New System.Windows.Forms.MenuItem
        Me.mnuSRReport = New System.Windows.Forms.MenuItem
        Me.MnuSReceiveReport = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.mnuBillRecvReport = New System.Windows.Forms.MenuItem
        Me.mnuTaxDetail = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.mnuOrderRequest = New System.Windows.Forms.MenuItem
        Me.mnuReturnRequest = New System.Windows.Forms.MenuItem
        Me.mnuReturn = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.mnuAccountDisplay = New System.Windows.Forms.MenuItem
        Me.mnuAccountStateMent = New System.Windows.Forms.MenuItem
        Me.mnuCardDetail = New System.Windows.Forms.MenuItem
        Me.mnuCardSale = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.mnuSaleRegister = New System.Windows.Forms.MenuItem
        Me.mnuPurchaseRegister = New System.Windows.Forms.MenuItem
        Me.mnuChallanPrint = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MnuCardDetailRpt = New System.Windows.Forms.MenuItem
        Me.MnuEncashmentRpt = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MnuPayoutStatementOld = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MnuPayoutStatement = New System.Windows.Forms.MenuItem
        Me.MnuPayoutSummary = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MnuIdWisePaySummry = New System.Windows.Forms.MenuItem
        Me.MnuPaySummary = New System.Windows.Forms.MenuItem
        Me.mnuLName = New System.Windows.Forms.MenuItem
        Me.MenuItem18 = New System.Windows.Forms.MenuItem
        Me.mnuCalc = New System.Windows.Forms.MenuItem
        Me.mnuWeb = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.mnuVersion = New System.Windows.Forms.MenuItem
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.tm = New System.Windows.Forms.Timer(Me.components)
        Me.lblCount = New System.Windows.Forms.Label
        Me.pgBar = New System.Windows.Forms.ProgressBar
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.tm2 = New System.Windows.Forms.Timer(Me.components)
        Me.lblMsg = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTransaction, Me.mnuRegistration, Me.mnuReports, Me.mnuLName, Me.MenuItem18, Me.mnuExit, Me.mnuVersion})
        '
        'mnuTransaction
        '
        Me.mnuTransaction.Index = 0
        Me.mnuTransaction.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuBilling, Me.MenuItem2, Me.MnuDistributorBilling, Me.MenuItem4, Me.mnuChallan, Me.mnuOrder, Me.mnuOrderRecv, Me.mnuSalesReturn, Me.mnuGrRecv, Me.mnuGeneralBill, Me.mnuInward, Me.mnuStockReceive, Me.MenuItem3, Me.MenuEncashment, Me.MenuItem5, Me.MnuLoginAcc, Me.MnuWalletSummary, Me.MenuItem9, Me.MnuPayInctiveSmmry, Me.MenuItem10, Me.MnuPayRequest})
        Me.mnuTransaction.Text = "Tranasaction"
        '
        'mnuBilling
        '
        Me.mnuBilling.Index = 0
        Me.mnuBilling.Text = "Billing"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "-"
        Me.MenuItem2.Visible = False
        '
        'MnuDistributorBilling
        '
        Me.MnuDistributorBilling.Index = 2
        Me.MnuDistributorBilling.Text = "Distributor Billing"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 3
        Me.MenuItem4.Text = "-"
        '
        'mnuChallan
        '
        Me.mnuChallan.Index = 4
        Me.mnuChallan.Text = "Challan"
        '
        'mnuOrder
        '
        Me.mnuOrder.Index = 5
        Me.mnuOrder.Text = "Order Creation "
        '
        'mnuOrderRecv
        '
        Me.mnuOrderRecv.Index = 6
        Me.mnuOrderRecv.Text = "Order Receive"
        '
        'mnuSalesReturn
        '
        Me.mnuSalesReturn.Index = 7
        Me.mnuSalesReturn.Text = "Sales Return"
        '
        'mnuGrRecv
        '
        Me.mnuGrRecv.Index = 8
        Me.mnuGrRecv.Text = "Sales Return Receive"
        '
        'mnuGeneralBill
        '
        Me.mnuGeneralBill.Enabled = False
        Me.mnuGeneralBill.Index = 9
        Me.mnuGeneralBill.Text = "General Bill"
        '
        'mnuInward
        '
        Me.mnuInward.Index = 10
        Me.mnuInward.Text = "Material Receipt"
        Me.mnuInward.Visible = False
        '
        'mnuStockReceive
        '
        Me.mnuStockReceive.Index = 11
        Me.mnuStockReceive.Text = "Stock Receive"
        Me.mnuStockReceive.Visible = False
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 12
        Me.MenuItem3.Text = "-"
        '
        'MenuEncashment
        '
        Me.MenuEncashment.Index = 13
        Me.MenuEncashment.Text = "Veldato Money Encashment"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 14
        Me.MenuItem5.Text = "-"
        '
        'MnuLoginAcc
        '
        Me.MnuLoginAcc.Index = 15
        Me.MnuLoginAcc.Text = "Login Account"
        '
        'MnuWalletSummary
        '
        Me.MnuWalletSummary.Index = 16
        Me.MnuWalletSummary.Text = "Wallet Summary"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 17
        Me.MenuItem9.Text = "-"
        '
        'MnuPayInctiveSmmry
        '
        Me.MnuPayInctiveSmmry.Index = 18
        Me.MnuPayInctiveSmmry.Text = "Payout Incentive Summary"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 19
        Me.MenuItem10.Text = "-"
        '
        'MnuPayRequest
        '
        Me.MnuPayRequest.Index = 20
        Me.MnuPayRequest.Text = "Payment Request"
        '
        'mnuRegistration
        '
        Me.mnuRegistration.Index = 1
        Me.mnuRegistration.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTaxRegistration, Me.mnuSupplier, Me.mnuBatchRegistration, Me.mnuBarCode, Me.mnuProductRegistration, Me.mnuOffer})
        Me.mnuRegistration.Text = "Registration"
        '
        'mnuTaxRegistration
        '
        Me.mnuTaxRegistration.Index = 0
        Me.mnuTaxRegistration.Text = "Tax Registration"
        '
        'mnuSupplier
        '
        Me.mnuSupplier.Index = 1
        Me.mnuSupplier.Text = "Supplier Registration"
        Me.mnuSupplier.Visible = False
        '
        'mnuBatchRegistration
        '
        Me.mnuBatchRegistration.Index = 2
        Me.mnuBatchRegistration.Text = "Batch Registration"
        Me.mnuBatchRegistration.Visible = False
        '
        'mnuBarCode
        '
        Me.mnuBarCode.Index = 3
        Me.mnuBarCode.Text = "Bar Code Generation"
        Me.mnuBarCode.Visible = False
        '
        'mnuProductRegistration
        '
        Me.mnuProductRegistration.Index = 4
        Me.mnuProductRegistration.Text = "Product Registration"
        Me.mnuProductRegistration.Visible = False
        '
        'mnuOffer
        '
        Me.mnuOffer.Index = 5
        Me.mnuOffer.Text = "Offer Product Registration"
        Me.mnuOffer.Visible = False
        '
        'mnuReports
        '
        Me.mnuReports.Index = 2
        Me.mnuReports.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuProductDetail, Me.MenuItem11, Me.mnuBillPrint, Me.mnuSmallBill, Me.MenuItem12, Me.mnuStockReport, Me.mnuSRReport, Me.MnuSReceiveReport, Me.MenuItem13, Me.mnuBillRecvReport, Me.mnuTaxDetail, Me.MenuItem14, Me.mnuOrderRequest, Me.mnuReturnRequest, Me.mnuReturn, Me.MenuItem15, Me.mnuAccountDisplay, Me.mnuAccountStateMent, Me.mnuCardDetail, Me.mnuCardSale, Me.MenuItem16, Me.mnuSaleRegister, Me.mnuPurchaseRegister, Me.mnuChallanPrint, Me.MenuItem1, Me.MnuCardDetailRpt, Me.MnuEncashmentRpt, Me.MenuItem6, Me.MnuPayoutStatementOld, Me.MenuItem7, Me.MenuItem8, Me.MnuIdWisePaySummry, Me.MnuPaySummary})
        Me.mnuReports.Text = "Reports"
        '
        'mnuProductDetail
        '
        Me.mnuProductDetail.Index = 0
        Me.mnuProductDetail.Text = "Product Detail"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 1
        Me.MenuItem11.Text = "-"
        '
        'mnuBillPrint
        '
        Me.mnuBillPrint.Index = 2
        Me.mnuBillPrint.Text = "Bill Report"
        '
        'mnuSmallBill
        '
        Me.mnuSmallBill.Index = 3
        Me.mnuSmallBill.Text = "Generic Bill Report"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 4
        Me.MenuItem12.Text = "-"
        '
        'mnuStockReport
        '
        Me.mnuStockReport.Index = 5
        Me.mnuStockReport.Text = "Stock Report"
        '
        'mnuSRReport
        '
        Me.mnuSRReport.Index = 6
        Me.mnuSRReport.Text = "Goods Return Report"
        Me.mnuSRReport.Visible = False
        '
        'MnuSReceiveReport
        '
        Me.MnuSReceiveReport.Index = 7
        Me.MnuSReceiveReport.Text = "Goods Return Receive Report"
        Me.MnuSReceiveReport.Visible = False
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 8
        Me.MenuItem13.Text = "-"
        '
        'mnuBillRecvReport
        '
        Me.mnuBillRecvReport.Index = 9
        Me.mnuBillRecvReport.Text = "Bill Receive Report"
        '
        'mnuTaxDetail
        '
        Me.mnuTaxDetail.Index = 10
        Me.mnuTaxDetail.Text = "Tax Detail"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 11
        Me.MenuItem14.Text = "-"
        '
        'mnuOrderRequest
        '
        Me.mnuOrderRequest.Index = 12
        Me.mnuOrderRequest.Text = "Order Request Report"
        '
        'mnuReturnRequest
        '
        Me.mnuReturnRequest.Index = 13
        Me.mnuReturnRequest.Text = "Party Sales Return "
        '
        'mnuReturn
        '
        Me.mnuReturn.Index = 14
        Me.mnuReturn.Text = "Sale Return"
        Me.mnuReturn.Visible = False
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 15
        Me.MenuItem15.Text = "-"
        '
        'mnuAccountDisplay
        '
        Me.mnuAccountDisplay.Index = 16
        Me.mnuAccountDisplay.Text = "Party Wise Account Statement"
        '
        'mnuAccountStateMent
        '
        Me.mnuAccountStateMent.Index = 17
        Me.mnuAccountStateMent.Text = "Account Statement"
        '
        'mnuCardDetail
        '
        Me.mnuCardDetail.Index = 18
        Me.mnuCardDetail.Text = "Party Wise Card Sale Statement"
        Me.mnuCardDetail.Visible = False
        '
        'mnuCardSale
        '
        Me.mnuCardSale.Index = 19
        Me.mnuCardSale.Text = "Card Sale Statement"
        Me.mnuCardSale.Visible = False
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 20
        Me.MenuItem16.Text = "-"
        '
        'mnuSaleRegister
        '
        Me.mnuSaleRegister.Index = 21
        Me.mnuSaleRegister.Text = "Sale Register"
        '
        'mnuPurchaseRegister
        '
        Me.mnuPurchaseRegister.Index = 22
        Me.mnuPurchaseRegister.Text = "Purchase Register"
        '
        'mnuChallanPrint
        '
        Me.mnuChallanPrint.Index = 23
        Me.mnuChallanPrint.Text = "Challan Print"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 24
        Me.MenuItem1.Text = "-"
        '
        'MnuCardDetailRpt
        '
        Me.MnuCardDetailRpt.Index = 25
        Me.MnuCardDetailRpt.Text = "Kit Wise Card Detail Report"
        '
        'MnuEncashmentRpt
        '
        Me.MnuEncashmentRpt.Index = 26
        Me.MnuEncashmentRpt.Text = "Encashment Detail Report"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 27
        Me.MenuItem6.Text = "-"
        '
        'MnuPayoutStatementOld
        '
        Me.MnuPayoutStatementOld.Index = 28
        Me.MnuPayoutStatementOld.Text = "Payout Statement"
        Me.MnuPayoutStatementOld.Visible = False
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 29
        Me.MenuItem7.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuPayoutStatement, Me.MnuPayoutSummary})
        Me.MenuItem7.Text = "Payout Detail Report"
        '
        'MnuPayoutStatement
        '
        Me.MnuPayoutStatement.Index = 0
        Me.MnuPayoutStatement.Text = "Payout Statement"
        '
        'MnuPayoutSummary
        '
        Me.MnuPayoutSummary.Index = 1
        Me.MnuPayoutSummary.Text = "Payout Summary Report"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 30
        Me.MenuItem8.Text = "-"
        '
        'MnuIdWisePaySummry
        '
        Me.MnuIdWisePaySummry.Index = 31
        Me.MnuIdWisePaySummry.Text = "ID Wise Payment Detail Report"
        '
        'MnuPaySummary
        '
        Me.MnuPaySummary.Index = 32
        Me.MnuPaySummary.Text = "Bill Wise Payment Summary Report"
        '
        'mnuLName
        '
        Me.mnuLName.Index = 3
        Me.mnuLName.Text = ""
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 4
        Me.MenuItem18.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCalc, Me.mnuWeb})
        Me.MenuItem18.Text = "Utility"
        '
        'mnuCalc
        '
        Me.mnuCalc.Index = 0
        Me.mnuCalc.Text = "Calc"
        '
        'mnuWeb
        '
        Me.mnuWeb.Index = 1
        Me.mnuWeb.Text = "Go To VelraTec Website"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 5
        Me.mnuExit.Text = "Exit"
        '
        'mnuVersion
        '
        Me.mnuVersion.Index = 6
        Me.mnuVersion.Text = ""
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(0, 440)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 24)
        Me.Label1.TabIndex = 1
        Me.Label1.Visible = False
        '
        'lblCount
        '
        Me.lblCount.BackColor = System.Drawing.Color.Transparent
        Me.lblCount.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCount.ForeColor = System.Drawing.Color.White
        Me.lblCount.Image = CType(resources.GetObject("lblCount.Image"), System.Drawing.Image)
        Me.lblCount.Location = New System.Drawing.Point(312, 280)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(280, 16)
        Me.lblCount.TabIndex = 274
        '
        'pgBar
        '
        Me.pgBar.Location = New System.Drawing.Point(312, 256)
        Me.pgBar.Name = "pgBar"
        Me.pgBar.Size = New System.Drawing.Size(456, 24)
        Me.pgBar.TabIndex = 276
        '
        'lblMsg
        '
        Me.lblMsg.BackColor = System.Drawing.Color.Transparent
        Me.lblMsg.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.Maroon
        Me.lblMsg.Location = New System.Drawing.Point(0, 672)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(1216, 40)
        Me.lblMsg.TabIndex = 278
        Me.lblMsg.Visible = False
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(1028, 725)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.pgBar)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.Label1)
        Me.IsMdiContainer = True
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "frmMain"
        Me.Text = "VelraTec Online..."
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTransaction As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOrder As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents mnuBilling As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGeneralBill As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOrderRecv As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSalesReturn As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGrRecv As System.Windows.Forms.MenuItem
    Friend WithEvents mnuReports As System.Windows.Forms.MenuItem
    Friend WithEvents mnuStockReport As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLName As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tm As System.Windows.Forms.Timer
    Friend WithEvents mnuBillPrint As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSRReport As System.Windows.Forms.MenuItem
    Friend WithEvents MnuSReceiveReport As System.Windows.Forms.MenuItem
    Friend WithEvents mnuProductDetail As System.Windows.Forms.MenuItem
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents pgBar As System.Windows.Forms.ProgressBar
    Friend WithEvents mnuCalc As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWeb As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBillRecvReport As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTaxDetail As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOrderRequest As System.Windows.Forms.MenuItem
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents tm2 As System.Windows.Forms.Timer
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents mnuReturnRequest As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRegistration As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTaxRegistration As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAccountDisplay As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCardDetail As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSaleRegister As System.Windows.Forms.MenuItem
    Friend WithEvents mnuReturn As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAccountStateMent As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCardSale As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPurchaseRegister As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVersion As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSupplier As System.Windows.Forms.MenuItem
    Friend WithEvents mnuInward As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBatchRegistration As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBarCode As System.Windows.Forms.MenuItem
    Friend WithEvents mnuProductRegistration As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOffer As System.Windows.Forms.MenuItem
    Friend WithEvents mnuStockReceive As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSmallBill As System.Windows.Forms.MenuItem
    Friend WithEvents mnuChallan As System.Windows.Forms.MenuItem
    Friend WithEvents mnuChallanPrint As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuCardDetailRpt As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuDistributorBilling As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuEncashment As System.Windows.Forms.MenuItem
    Friend WithEvents MnuEncashmentRpt As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuLoginAcc As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuWalletSummary As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuPayoutSummary As System.Windows.Forms.MenuItem
    Friend WithEvents MnuPayoutStatementOld As System.Windows.Forms.MenuItem
    Friend WithEvents MnuPayoutStatement As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuPaySummary As System.Windows.Forms.MenuItem
    Friend WithEvents MnuIdWisePaySummry As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuPayInctiveSmmry As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuPayRequest As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem

End Class
