' Declares the private working state and the controls of a Windows Forms form: money totals,
' balances and amounts as Doubles, quantities and stock counts as Integers, assorted String keys,
' one DataSet, and text boxes, combo boxes, FlexCell grids, list views, radio buttons and a timer
' exposed WithEvents. The constructor builds the controls through InitializeComponent. Dispose
' releases the components container and then the base Form. Every field starts at its type default
' (0, 0.0, False or Nothing) except Flag, which is set to 0 explicitly, and ListDs, which is
' created with the form.
Imports NewTexBoxControl
Imports FlexCell
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmBill
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Fields declared with Dim at class level are Private in Visual Basic, so like the Private
    ''' fields below they are visible only inside this class.
    ''' </summary>
    Dim MemFormNo As Integer
    Dim TotalPVValue As Double


    Dim j As Integer
    ''' <summary>
    ''' Arrays declared without a size stay Nothing until they are assigned or sized with ReDim, so
    ''' indexing LGroup, LPuc or SecondryValue before that throws a NullReferenceException.
    ''' </summary>
    Dim LGroup() As String
    Dim LPuc() As String
    ''' <summary>
    ''' The bound 5 is the upper index, so DisplayFld holds six strings, DisplayFld(0) through
    ''' DisplayFld(5).
    ''' </summary>
    Dim DisplayFld(5) As String
    Dim ModeModify As Boolean
    Dim rw As Integer
    Dim cl As Integer
    Dim SRw As Integer
    Dim SCl As Integer
    Dim PrimaryValue As String
    Dim SecondryValue() As String
    Dim Flag As Integer = 0
    Dim CatId As Integer
    Dim CardIssue As String
    Dim IsDiscount As String
    ''' <summary>
    ''' One DataSet is created with each form instance and kept for its lifetime, so any tables
    ''' loaded into it persist until they are cleared or the form is disposed.
    ''' </summary>
    Dim ListDs As New DataSet
    ''' <summary>
    ''' These Double fields start at 0.0, so a sum that adds into them starts from zero.
    ''' </summary>
    Dim Tot As Double
    Dim TotTax As Double
    Dim Bv As Double
    Dim KitBv As Double
    Dim Bal As Double
    Dim CardBal As Double
    Dim CardAmt As Double
    Dim CashAmt As Double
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
    ''' A Char field defaults to Chr(0), not to a space or an empty string.
    ''' </summary>
    Private SF As Char
    Private FreeProduct As String
    Private FType As String

    Private GroupId As Integer
    Private SupplierId As Integer
    Private value As String
    Private Pfx As String
    Private BillNo As String
    Private SBillNo As Integer
    ''' <summary>
    ''' DTR is Nothing until a row is assigned, so reading a column from it first fails.
    ''' </summary>
    Private DTR As DataRow
    Dim TaxType As String
    Private CntTotal As Integer

    ''' <summary>
    ''' Boolean fields such as ModDuplicate, MyFlag and EG start as False.
    ''' </summary>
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
    Private ExtraDiscount As Integer
    Private SearchBarCode As String
    Private KitProduct As String
    ''' <summary>
    ''' This container holds the form's non-control components; Dispose below releases them
    ''' together.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and assigning a new object to one of
    ''' these fields moves those handlers to it; Friend makes the controls reachable from the rest
    ''' of the assembly.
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
    Friend WithEvents pnlBalance As System.Windows.Forms.Panel
    Friend WithEvents txtBal As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtCrLimit As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtAvalBal As NewTexBoxControl.BISPLTextBox
    Friend WithEvents rbByCard As System.Windows.Forms.RadioButton
    Friend WithEvents rbByCash As System.Windows.Forms.RadioButton
    Friend WithEvents pnlInfo As System.Windows.Forms.Panel
    Friend WithEvents pnlDInfo As System.Windows.Forms.Panel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtCardAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtNetPayable As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtCashAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtScard As NewTexBoxControl.BISPLTextBox
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can touch these controls
    ''' directly.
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
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalPV As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TxtBalTotalAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TxtDrBal As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtBalCDisc As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtBalPVoucher As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TxtBalEMoney As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TxtIncentive As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtTotalSale As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label

    ''' <summary>
    ''' MyBase.New must run before InitializeComponent, and every control field stays Nothing until
    ''' InitializeComponent has run, so code that uses the controls belongs after that call.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Standard dispose pattern: disposing is True when called through Dispose() and False from
    ''' finalization, and managed objects are released only in the True case.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' The guard skips the call when the components field was never assigned, avoiding a
            ' NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base Form call runs whatever the value of disposing, so the form's own resources are
        ' always released.
        MyBase.Dispose(disposing)
    End Sub
End Class
