''' <summary>
''' Holds program-wide shared state: values about the current product, party, bill cell, offer,
''' connection and session, plus one ready-made instance of each form and report. Module members are
''' shared, so any code can read or write these fields, and a value set in one place is what the
''' next reader sees until something overwrites it. The form instances are all built together when
''' the module is first used, and every caller that goes through one of these fields gets that same
''' object.
''' </summary>
Module modObj
    Public ModNew As Boolean
    Public FrmName As String
    Public ModSave As Integer
    Public ProdName As String
    Public ProdId As String
    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so string operations on it do not throw
    ''' before it is first assigned.
    ''' </summary>
    Public SoldTinNo As String = ""

    ''' <summary>
    ''' In a VB declaration list the trailing As Integer types all three names, so each is an
    ''' Integer that starts at 0.
    ''' </summary>
    Public ParentProdQty, SubProdQty, OfferQty As Integer
    Public BillQty As Integer

    ''' <summary>
    ''' PartyCode is String and DepoTax is Double; the final As String applies to every name from
    ''' SoldBy through TinNo.
    ''' </summary>
    Public PartyCode As String, DepoTax As Double, SoldBy, SoldCode, SoldName, SoldAdd, SoldTo, TinNo As String
    Public OfferProdId As String
    ''' <summary>
    ''' Both fields are Integer and start at 0 until set.
    ''' </summary>
    Public BillRw, BillCl As Integer

    Public OfferGroupId As Integer
    Public OfferFlagForm As Integer

    Public ProdTax As Double

    'For database details
    Public a, b, c, d, e As String

    Public DsnName As String
    Public Passw As String

    ''' <summary>
    ''' The single As String types both UserName and SoldGroupName.
    ''' </summary>
    Public UserName, SoldGroupName As String


    'For Web Service
    Public WebDsnName, WebUserName, WebPassw As String


    ''' <summary>
    ''' Starts at 0 until code assigns a session id.
    ''' </summary>
    Public SessId As Integer = 0
    Public MaxSessId As Integer

    ''' <summary>
    ''' New runs during module initialization, so each form here is built once and then reused
    ''' through its field rather than rebuilt.
    ''' </summary>
    Public ObjBilling As New frmBill
    Public ObjMasterBilling As New FrmMasterBilling
    Public ObjOffer As New frmOffer
    Public ObjMain As New frmMain
    Public ObjGeneralBill As New frmGeneralBill
    Public objOrder As New frmOrder
    Public ObjOrderRecv As New frmOrderRecv
    Public ObjSalesReturn As New frmSalesReturn
    Public ObjGRRecv As New frmSalesReturnRecv
    Public ObjStockReport As New frmStockDetail
    Public ObjBillPrint As New frmBillPrint
    Public ObjProductDetail As New frmProductDetail
    Public ObjSplash As New frmSplash
    Public ObjDepoBillPrint As New frmDepoBillPrint
    Public objBillRecv As New frmBillRecv
    Public ObjTaxDetail As New frmTaxReport
    Public ObjOrderRequest As New frmOrderRequestReport
    Public objReturnRequest As New frmSaleReturnRequest
    Public ObjTaxRegistration As New frmTaxRegistration
    Public ObjAccountDisplay As New frmAccountDisplay
    Public ObjCardDetail As New frmCardTransactionDetail
    Public ObjDepoCardDetail As New frmDepoCardTransactionDetail
    Public ObjPartyAccount As New frmPartyAccontStatement
    Public ObjPartySaleReport As New frmPartySalesReport
    Public ObjPartyReturnRequest As New frmReturnRequest
    Public ObjChallanPrint As New rptChallan
    Public ObjSchemeOrder As New frmrSchemeOrder
    Public ObjPurchaseReport As New frmPartyPurchaseReport
    Public ObjMaster As New frmMaster
    Public ObjInward As New frmInward
    Public ObjBatch As New frmBatchMaster
    Public ObjBarCode As New frmBarCodeRegistration
    Public ObjProductRegistration As New frmProductMaster
    Public ObjOfferGenerate As New frmOfferMaster
    Public ObjStockRecv As New frmStockReceive
    Public ObjSmallBill As New frmSmallBillPrint
    Public ObjChallan As New frmChallan
    Public ObjChallanOffer As New frmchallanOffer
    Public ObjKitPinDetail As New RptFrmCardDetailReport
    Public ObjDiscountBill As New frmnewDiscountBill
    Public ObjAdjWallet As New FrmAdjustWallet
    Public ObjEnCashmentRpt As New FmRptEncashmentDetail
    Public ObjPayoutStatment As New FrmPayoutStatment
    Public ObjWalletSummary As New FrmWalletSummary
    Public ObjFranchiseeBizSummary As New FrmRptFranchiseeBizSummary
    Public ObjPaymentSummary As New FrmPaymentSummary
    Public ObjIdWisePaySummary As New FrmRptIdWisePaySummary
    Public ObjPayoutIncentiveSummary As New FrmPayoutIncentiveSummary
    Public ObjPaymentRequest As New FrmPaymentRequest
    Public ObjUser As New frmnNewUser
End Module
