' Declares the designer half of a Windows Forms discount-bill form and the private state it keeps.
' The constructor builds the controls through InitializeComponent. Dispose releases the designer's
' component container before the base form cleans up. The Friend WithEvents fields hold the
' panels, labels, text boxes, grid, radio buttons, buttons and timers so that handler methods can
' attach to them by Handles clauses. The Declaration region holds untyped-by-purpose totals,
' quantities, identifiers and flags, and apart from ListDs each one starts at its type's default
' value.
Imports System.Data.SqlClient
Imports ClsMasters.MsQueryBuilder
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmnewDiscountBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent has to run first; until it does, every WithEvents control field is
    ''' Nothing, and any access to one would throw a NullReferenceException.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The flag is True on an explicit Dispose call and False on the finalizer path, so the
        ' managed component container is released only in the first case.
        If disposing Then
            ' The Nothing check lets disposal go through quietly when no container was ever
            ' assigned to components.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call sits outside both Ifs so the form's own handle and child controls are
        ' released on either path.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets procedures bind through Handles clauses, and assigning a different control
    ''' to one of these fields moves those bindings to the new instance; Friend scope exposes the
    ''' controls to other code in the same assembly.
    ''' </summary>
    Friend WithEvents pnlBorder As System.Windows.Forms.Panel
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents pnlControls As System.Windows.Forms.Panel
    Friend WithEvents txtRemarks As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCName As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCustId As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtInward As FlexCell.Grid
    Friend WithEvents pnlInfo As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtTax As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtRndOff As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtTotalAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtTotBv As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtTotKitBv As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtPayable As NewTexBoxControl.BISPLTextBox
    Friend WithEvents pnlDInfo As System.Windows.Forms.Panel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtCashAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtCardAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtNetPayable As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmbSave As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblDisc As System.Windows.Forms.Label
    Friend WithEvents rbWith As System.Windows.Forms.RadioButton
    Friend WithEvents rbWithout As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Three Timer components are declared here; none of them raises Tick until it is enabled,
    ''' whether by designer settings or by code.
    ''' </summary>
    Friend WithEvents tm As System.Windows.Forms.Timer
    Friend WithEvents tm2 As System.Windows.Forms.Timer
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents lblBNo As System.Windows.Forms.Label
    Friend WithEvents lblBMsg As System.Windows.Forms.Label
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblPName As System.Windows.Forms.Label
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents lblPayable As System.Windows.Forms.Label
    Friend WithEvents rbWithoutSpecial As System.Windows.Forms.RadioButton
    Friend WithEvents lblAvalBal As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtCnt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblVValue As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblBillAmt As System.Windows.Forms.Label
    Friend WithEvents txtBillNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmbProduct As System.Windows.Forms.ComboBox
    Friend WithEvents LblMaxDiscount As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TxtNetBV As NewTexBoxControl.BISPLTextBox

#Region "Declaration"
    ''' <summary>
    ''' Numeric fields in this region start at 0, Boolean ones at False, and String, array and
    ''' object fields at Nothing until code assigns them.
    ''' </summary>
    Private MemKitId As Integer
    Private j As Integer 'Local
    ''' <summary>
    ''' No bounds are given, so this array, like LPuc and SecondryValue, stays Nothing until ReDim
    ''' or an assignment creates it; reading its Length before then throws.
    ''' </summary>
    Private LGroup() As String 'Local Variable : 
    Private LPuc() As String 'Local Variable :primary key  for update and delete
    ''' <summary>
    ''' The bound 5 is an upper index, so the array holds six slots, indexes 0 through 5, and each
    ''' slot starts as Nothing.
    ''' </summary>
    Private DisplayFld(5) As String  'Display Field
    Private ModeModify As Boolean 'Local Variable : b/n Adding Mode and Modifying Mode
    Private rw As Integer
    Private cl As Integer
    Private SRw As Integer
    Private SCl As Integer
    Private PrimaryValue As String 'From which record the data deleted
    Private SecondryValue() As String 'Secondry binding data(comes from other table).
    Private CatId As Integer
    Private CardIssue As String
    Private IsDiscount As String
    ''' <summary>
    ''' This is the only field here that is created along with the form; the new DataSet has no
    ''' tables until some are filled or added.
    ''' </summary>
    Private ListDs As System.Data.DataSet = New System.Data.DataSet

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
    ''' A Char field defaults to Chr(0), not a space, so a comparison against a letter fails until a
    ''' value is assigned.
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
    ''' DTR holds a reference to a single DataRow and is Nothing until it is set, so any column read
    ''' through it needs the row to be assigned first.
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
    ''' <summary>
    ''' ExtraDiscount is declared Integer while MaxDiscount and SpecialMaxDiscount are Double, so a
    ''' Double stored here goes through Integer conversion; for example 7.5 becomes 8 by banker's
    ''' rounding.
    ''' </summary>
    Private ExtraDiscount As Integer
    Private SearchBarCode As String
    Private KitProduct As String
    Private PartyMobileNo As String
    Private MemberMobileNo As String
    Private CustomerMobileNo As String
    Private CName As String
    Private LipFormNo As Integer
    Private JPackage As String
    Private MemberFormNo As Integer
    Private MemProduct As String
    Private SpecialProduct As String
    Private MaxDiscount As Double
    Private SpecialMaxDiscount As Double
    Private CouponAmt As Double
    Private DAvalBal As Double
    Private Balance As Double
    Private VValue As Double
    Private MBillAmt As Double
    ''' <summary>
    ''' Cnt is a Double even though it has a counting name, so fractional values such as 2.5 can be
    ''' stored here without any conversion.
    ''' </summary>
    Private Cnt As Double
    Private MFlag As Integer
#End Region

End Class
