' Declares the per-instance state and the designer-held controls of a billing form: private fields
' for amounts, quantities, bill numbering and search values, and WithEvents references to labels,
' text boxes, grids, list views, panels, buttons, a timer and a tooltip. The constructor chains to
' the base Form constructor, during which this class's field initializers run, and then calls
' InitializeComponent. Fields declared without an initializer start as Nothing, zero or False
' until code assigns them. Dispose releases the components container only on an explicit dispose
' and always passes the call on to the base form.
Partial Public Class FrmMasterBilling
    Inherits System.Windows.Forms.Form
    Private MemFormNo As Integer
    Private MemKitId As Integer
    Dim VValue As Double
    Dim MaxDiscount As Double
    Dim MBillAmt As Double
    Dim VoucherMoney As Double
    Dim VeldatoMoney As Double
    Dim TotalPVValue As Double
    Dim JoiningPackage As String
    Dim IsErrMsg As Integer = 0
    ''' <summary>
    ''' Built once per instance when the field initializers run, right after MyBase.New in the
    ''' constructor, so it holds MinBillAmt as it stood at that moment; a later change to MinBillAmt
    ''' does not update this text. The &amp; operator turns the number into text, so a MinBillAmt of
    ''' 500 gives "Please Billing At least 500 Rs.".
    ''' </summary>
    Dim MinBillMsg As String = "Please Billing At least " & MinBillAmt & " Rs."
    Dim j As Integer
    ''' <summary>
    ''' Declared without bounds, so LGroup and LPuc are Nothing until an array is assigned; indexing
    ''' them or reading Length before then throws a NullReferenceException.
    ''' </summary>
    Dim LGroup() As String
    Dim LPuc() As String
    ''' <summary>
    ''' VB array bounds give the upper index, so this holds six entries, DisplayFld(0) through
    ''' DisplayFld(5), each starting as Nothing.
    ''' </summary>
    Dim DisplayFld(5) As String
    Private ModeModify As Boolean
    Private IsAuth_ID As Boolean
    Dim rw As Integer
    Dim cl As Integer
    Dim SRw As Integer
    Dim SCl As Integer
    Private PrimaryValue As String
    ''' <summary>
    ''' Like LGroup and LPuc, this array has no bounds yet and is Nothing until one is assigned.
    ''' </summary>
    Private SecondryValue() As String
    Private CatId As Integer
    Private CardIssue As String
    Private IsDiscount As String
    ''' <summary>
    ''' Created along with the form, so ListDs is never Nothing on a new instance; it starts with no
    ''' tables.
    ''' </summary>
    Dim ListDs As New DataSet
    Private Tot As Double
    Private TotTax As Double
    Private Bv As Double
    Private KitBv As Double
    Private Bal As Double
    Private CardBal As Double
    Private CardAmt As Double
    Private CashAmt As Double

    Private SubProdId As String
    Private SubBatchNo As String
    Private SubQty As Integer
    Private ParentQty As Integer
    Private FinalQty As Integer
    Private PQty As Integer
    Private Offer As String
    Private Rws As Integer
    Private Cls As Integer

    Private CntSeries As String
    Private Initial As Integer
    Private CntFormNo As Integer
    ''' <summary>
    ''' A Char field defaults to the null character, not a space, until it is set.
    ''' </summary>
    Private SF As Char
    Private FreeProduct As String
    Private FType As String
    Private GroupId As Integer
    Private SupplierId As Integer
    Private Pfx As String
    Private BillNo As String
    Private SBillNo As Integer
    ''' <summary>
    ''' Holds no row until assigned, so reading its fields first throws a NullReferenceException.
    ''' </summary>
    Private DTR As DataRow
    Private TaxType As String
    Private CntTotal As Integer
    Private ModDuplicate As Boolean
    Private PurchaseQty As Integer
    Private SaleQty As Integer
    Private CurrentStock As Integer
    Private MemState As String
    Private MyFlag As Boolean
    Private Qty As Integer
    Private SearchProduct As String
    Private SearchBatch As String
    Private EG As Boolean
    Private CurBal As Double
    Dim ExtraDiscount As Integer
    Dim SearchBarCode As String
    Dim KitProduct As String
    ''' <summary>
    ''' The explicit False matches the Boolean default; the flag starts clear on every new form.
    ''' </summary>
    Dim IsUsed_TotalCouponDisc As Boolean = False
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Runs MyBase.New first, then this class's field initializers such as MinBillMsg and ListDs,
    ''' then InitializeComponent; code that touches controls must not run before InitializeComponent
    ''' returns.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only when the call comes through Dispose rather than from the
        ' finalizer, and managed objects such as the components container are released only in
        ' that case.
        If disposing Then
            ' components can be Nothing when no container was created, so the check avoids a
            ' NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Called on both paths so the base form still releases its window handle and its child
        ' controls.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Container whose contents Dispose releases above; it stays Nothing unless assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses; assigning
    ''' a different object to one of these fields moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents dtInward As FlexCell.Grid
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtTotalAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtTax As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtPayable As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtRndOff As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtPartyCode As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtChNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtChAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents cmbBank As System.Windows.Forms.ComboBox
    Friend WithEvents txtPartyName As NewTexBoxControl.BISPLTextBox
    Friend WithEvents cmbCategory As System.Windows.Forms.ComboBox
    Friend WithEvents dtpChDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpBillDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents pnlBorder As System.Windows.Forms.Panel
    Friend WithEvents pnlControls As System.Windows.Forms.Panel
    Friend WithEvents lvwBispl As System.Windows.Forms.ListView
    Friend WithEvents lvwParty As System.Windows.Forms.ListView
    Friend WithEvents rbWithoutCForm As System.Windows.Forms.RadioButton
    Friend WithEvents rbWithCForm As System.Windows.Forms.RadioButton
    Friend WithEvents PartyName As System.Windows.Forms.ColumnHeader
    Friend WithEvents dtFormSeries As FlexCell.Grid
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtTotBv As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtTotKitBv As NewTexBoxControl.BISPLTextBox
    Friend WithEvents cmbSave As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents pnlBalance As System.Windows.Forms.Panel
    Friend WithEvents txtBal As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtCrLimit As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Lable19 As System.Windows.Forms.Label
    Friend WithEvents txtAvalBal As NewTexBoxControl.BISPLTextBox
    Friend WithEvents rbByCard As System.Windows.Forms.RadioButton
    Friend WithEvents rbByCash As System.Windows.Forms.RadioButton
    Friend WithEvents pnlInfo As System.Windows.Forms.Panel
    Friend WithEvents pnlDInfo As System.Windows.Forms.Panel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtCardAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtCashAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtScard As NewTexBoxControl.BISPLTextBox
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, and only while Enabled is True, so its
    ''' handlers can work with these controls directly.
    ''' </summary>
    Friend WithEvents tmCard As System.Windows.Forms.Timer
    Friend WithEvents pnlSearch As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSearch As NewTexBoxControl.BISPLTextBox
    Friend WithEvents cmbCondition As System.Windows.Forms.ComboBox
    Friend WithEvents pnlSearchControl As System.Windows.Forms.Panel
    Friend WithEvents dtSearch As FlexCell.Grid
    Friend WithEvents cmdGo As System.Windows.Forms.Button
    Friend WithEvents cmdMove As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtPassword As NewTexBoxControl.BISPLTextBox
    Friend WithEvents ChKBxProdVoucher As System.Windows.Forms.CheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ChKBxCouponDisc As System.Windows.Forms.CheckBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents LblMaxDiscount As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblBillAmt As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lblVValue As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lblDisc As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lblAvalBal As System.Windows.Forms.Label
    Friend WithEvents PnlProdVoucher As System.Windows.Forms.Panel
#End Region

End Class
