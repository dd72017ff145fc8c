Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports NewTexBoxControl.BISPLTextBox


Partial Public Class frmBill
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBill))
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.pnlBorder = New System.Windows.Forms.Panel()
        Me.pnlSearch = New System.Windows.Forms.Panel()
        Me.pnlSearchControl = New System.Windows.Forms.Panel()
        Me.cmdMove = New System.Windows.Forms.Button()
        Me.dtSearch = New FlexCell.Grid()
        Me.cmbCondition = New System.Windows.Forms.ComboBox()
        Me.txtSearch = New NewTexBoxControl.BISPLTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdGo = New System.Windows.Forms.Button()
        Me.pnlControls = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.pnlDInfo = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtCashAmt = New NewTexBoxControl.BISPLTextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtCardAmt = New NewTexBoxControl.BISPLTextBox()
        Me.txtNetPayable = New NewTexBoxControl.BISPLTextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.rbByCard = New System.Windows.Forms.RadioButton()
        Me.rbByCash = New System.Windows.Forms.RadioButton()
        Me.pnlBalance = New System.Windows.Forms.Panel()
        Me.TxtTotalSale = New NewTexBoxControl.BISPLTextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TxtIncentive = New NewTexBoxControl.BISPLTextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtBalCDisc = New NewTexBoxControl.BISPLTextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtBalPVoucher = New NewTexBoxControl.BISPLTextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TxtBalEMoney = New NewTexBoxControl.BISPLTextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TxtBalTotalAmt = New NewTexBoxControl.BISPLTextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TxtDrBal = New NewTexBoxControl.BISPLTextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtAvalBal = New NewTexBoxControl.BISPLTextBox()
        Me.txtCrLimit = New NewTexBoxControl.BISPLTextBox()
        Me.txtBal = New NewTexBoxControl.BISPLTextBox()
        Me.cmbSave = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.dtFormSeries = New FlexCell.Grid()
        Me.dtpBillDate = New System.Windows.Forms.DateTimePicker()
        Me.lvwParty = New System.Windows.Forms.ListView()
        Me.PartyName = New System.Windows.Forms.ColumnHeader()
        Me.txtPartyName = New NewTexBoxControl.BISPLTextBox()
        Me.dtInward = New FlexCell.Grid()
        Me.cmbCategory = New System.Windows.Forms.ComboBox()
        Me.cmbBank = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtChAmt = New NewTexBoxControl.BISPLTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtChNo = New NewTexBoxControl.BISPLTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPartyCode = New NewTexBoxControl.BISPLTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.rbWithoutCForm = New System.Windows.Forms.RadioButton()
        Me.rbWithCForm = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dtpChDate = New System.Windows.Forms.DateTimePicker()
        Me.pnlInfo = New System.Windows.Forms.Panel()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TxtTotalPV = New NewTexBoxControl.BISPLTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtTax = New NewTexBoxControl.BISPLTextBox()
        Me.txtRndOff = New NewTexBoxControl.BISPLTextBox()
        Me.txtTotalAmt = New NewTexBoxControl.BISPLTextBox()
        Me.txtTotBv = New NewTexBoxControl.BISPLTextBox()
        Me.txtTotKitBv = New NewTexBoxControl.BISPLTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtPayable = New NewTexBoxControl.BISPLTextBox()
        Me.txtScard = New NewTexBoxControl.BISPLTextBox()
        Me.TxtPassword = New NewTexBoxControl.BISPLTextBox()
        Me.lvwBispl = New System.Windows.Forms.ListView()
        Me.tmCard = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlBorder.SuspendLayout()
        Me.pnlSearch.SuspendLayout()
        Me.pnlSearchControl.SuspendLayout()
        Me.pnlControls.SuspendLayout()
        Me.pnlDInfo.SuspendLayout()
        Me.pnlBalance.SuspendLayout()
        Me.pnlInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.SlateGray
        Me.lblHeader.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(1016, 40)
        Me.lblHeader.TabIndex = 0
        '
        'pnlBorder
        '
        Me.pnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBorder.Controls.Add(Me.pnlSearch)
        Me.pnlBorder.Controls.Add(Me.pnlControls)
        Me.pnlBorder.Controls.Add(Me.lvwBispl)
        Me.pnlBorder.Controls.Add(Me.lblHeader)
        Me.pnlBorder.Location = New System.Drawing.Point(0, 0)
        Me.pnlBorder.Name = "pnlBorder"
        Me.pnlBorder.Size = New System.Drawing.Size(1016, 608)
        Me.pnlBorder.TabIndex = 1
        '
        'pnlSearch
        '
        Me.pnlSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSearch.Controls.Add(Me.pnlSearchControl)
        Me.pnlSearch.Location = New System.Drawing.Point(0, 48)
        Me.pnlSearch.Name = "pnlSearch"
        Me.pnlSearch.Size = New System.Drawing.Size(176, 552)
        Me.pnlSearch.TabIndex = 3
        '
        'pnlSearchControl
        '
        Me.pnlSearchControl.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlSearchControl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSearchControl.Controls.Add(Me.cmdMove)
        Me.pnlSearchControl.Controls.Add(Me.dtSearch)
        Me.pnlSearchControl.Controls.Add(Me.cmbCondition)
        Me.pnlSearchControl.Controls.Add(Me.txtSearch)
        Me.pnlSearchControl.Controls.Add(Me.Label2)
        Me.pnlSearchControl.Controls.Add(Me.cmdGo)
        Me.pnlSearchControl.Location = New System.Drawing.Point(0, -1)
        Me.pnlSearchControl.Name = "pnlSearchControl"
        Me.pnlSearchControl.Size = New System.Drawing.Size(176, 553)
        Me.pnlSearchControl.TabIndex = 0
        '
        'cmdMove
        '
        Me.cmdMove.BackgroundImage = CType(resources.GetObject("cmdMove.BackgroundImage"), System.Drawing.Image)
        Me.cmdMove.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMove.Location = New System.Drawing.Point(96, 505)
        Me.cmdMove.Name = "cmdMove"
        Me.cmdMove.Size = New System.Drawing.Size(72, 24)
        Me.cmdMove.TabIndex = 803
        Me.cmdMove.Text = "Move"
        Me.cmdMove.Visible = False
        '
        'dtSearch
        '
        Me.dtSearch.BackColorBkg = System.Drawing.SystemColors.ActiveCaptionText
        Me.dtSearch.BackColorFixed = System.Drawing.Color.Ivory
        Me.dtSearch.BackColorFixedSel = System.Drawing.SystemColors.ControlDark
        Me.dtSearch.BackColorSel = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dtSearch.BorderStyle = FlexCell.Grid.BorderStyleEnum.FixedSingle
        Me.dtSearch.CellBorderColor = System.Drawing.Color.DimGray
        Me.dtSearch.CheckedImage = CType(resources.GetObject("dtSearch.CheckedImage"), System.Drawing.Bitmap)
        Me.dtSearch.Cols = 2
        Me.dtSearch.DisplayRowNumber = True
        Me.dtSearch.Location = New System.Drawing.Point(0, 112)
        Me.dtSearch.Name = "dtSearch"
        Me.dtSearch.Rows = 1
        Me.dtSearch.Size = New System.Drawing.Size(168, 392)
        Me.dtSearch.TabIndex = 802
        Me.dtSearch.UncheckedImage = CType(resources.GetObject("dtSearch.UncheckedImage"), System.Drawing.Bitmap)
        '
        'cmbCondition
        '
        Me.cmbCondition.BackColor = System.Drawing.Color.Linen
        Me.cmbCondition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCondition.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCondition.Items.AddRange(New Object() {"Product Code", "Product Name", "Show All"})
        Me.cmbCondition.Location = New System.Drawing.Point(0, 24)
        Me.cmbCondition.Name = "cmbCondition"
        Me.cmbCondition.Size = New System.Drawing.Size(168, 21)
        Me.cmbCondition.TabIndex = 0
        '
        'txtSearch
        '
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.DecimalNumber
        Me.txtSearch.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.NotReq
        Me.txtSearch.EnterColor = System.Drawing.Color.Empty
        Me.txtSearch.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotReq
        Me.txtSearch.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtSearch.LeaveColor = System.Drawing.Color.Empty
        Me.txtSearch.Location = New System.Drawing.Point(0, 56)
        Me.txtSearch.MyText = Nothing
        Me.txtSearch.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.SecurityCode = Nothing
        Me.txtSearch.Size = New System.Drawing.Size(168, 22)
        Me.txtSearch.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightGray
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(176, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Search Product"
        '
        'cmdGo
        '
        Me.cmdGo.BackgroundImage = CType(resources.GetObject("cmdGo.BackgroundImage"), System.Drawing.Image)
        Me.cmdGo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGo.Location = New System.Drawing.Point(128, 80)
        Me.cmdGo.Name = "cmdGo"
        Me.cmdGo.Size = New System.Drawing.Size(40, 24)
        Me.cmdGo.TabIndex = 2
        Me.cmdGo.Text = "Go"
        '
        'pnlControls
        '
        Me.pnlControls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlControls.Controls.Add(Me.Label3)
        Me.pnlControls.Controls.Add(Me.cmdDelete)
        Me.pnlControls.Controls.Add(Me.pnlDInfo)
        Me.pnlControls.Controls.Add(Me.rbByCard)
        Me.pnlControls.Controls.Add(Me.rbByCash)
        Me.pnlControls.Controls.Add(Me.pnlBalance)
        Me.pnlControls.Controls.Add(Me.cmbSave)
        Me.pnlControls.Controls.Add(Me.cmdExit)
        Me.pnlControls.Controls.Add(Me.dtFormSeries)
        Me.pnlControls.Controls.Add(Me.dtpBillDate)
        Me.pnlControls.Controls.Add(Me.lvwParty)
        Me.pnlControls.Controls.Add(Me.txtPartyName)
        Me.pnlControls.Controls.Add(Me.dtInward)
        Me.pnlControls.Controls.Add(Me.cmbCategory)
        Me.pnlControls.Controls.Add(Me.cmbBank)
        Me.pnlControls.Controls.Add(Me.Label10)
        Me.pnlControls.Controls.Add(Me.txtChAmt)
        Me.pnlControls.Controls.Add(Me.Label9)
        Me.pnlControls.Controls.Add(Me.Label8)
        Me.pnlControls.Controls.Add(Me.txtChNo)
        Me.pnlControls.Controls.Add(Me.Label7)
        Me.pnlControls.Controls.Add(Me.txtPartyCode)
        Me.pnlControls.Controls.Add(Me.Label5)
        Me.pnlControls.Controls.Add(Me.Label4)
        Me.pnlControls.Controls.Add(Me.rbWithoutCForm)
        Me.pnlControls.Controls.Add(Me.rbWithCForm)
        Me.pnlControls.Controls.Add(Me.Label1)
        Me.pnlControls.Controls.Add(Me.Label6)
        Me.pnlControls.Controls.Add(Me.dtpChDate)
        Me.pnlControls.Controls.Add(Me.pnlInfo)
        Me.pnlControls.Controls.Add(Me.txtScard)
        Me.pnlControls.Controls.Add(Me.TxtPassword)
        Me.pnlControls.Location = New System.Drawing.Point(176, 48)
        Me.pnlControls.Name = "pnlControls"
        Me.pnlControls.Size = New System.Drawing.Size(832, 552)
        Me.pnlControls.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(108, 13)
        Me.Label3.TabIndex = 803
        Me.Label3.Text = "Enter Password"
        '
        'cmdDelete
        '
        Me.cmdDelete.BackgroundImage = CType(resources.GetObject("cmdDelete.BackgroundImage"), System.Drawing.Image)
        Me.cmdDelete.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.Location = New System.Drawing.Point(192, 512)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(88, 24)
        Me.cmdDelete.TabIndex = 801
        Me.cmdDelete.Text = "Delete Item"
        Me.cmdDelete.Visible = False
        '
        'pnlDInfo
        '
        Me.pnlDInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDInfo.Controls.Add(Me.Label21)
        Me.pnlDInfo.Controls.Add(Me.txtCashAmt)
        Me.pnlDInfo.Controls.Add(Me.Label19)
        Me.pnlDInfo.Controls.Add(Me.txtCardAmt)
        Me.pnlDInfo.Controls.Add(Me.txtNetPayable)
        Me.pnlDInfo.Controls.Add(Me.Label20)
        Me.pnlDInfo.Location = New System.Drawing.Point(352, 352)
        Me.pnlDInfo.Name = "pnlDInfo"
        Me.pnlDInfo.Size = New System.Drawing.Size(208, 104)
        Me.pnlDInfo.TabIndex = 601
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(8, 75)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(96, 16)
        Me.Label21.TabIndex = 597
        Me.Label21.Text = "Cash Amt."
        '
        'txtCashAmt
        '
        Me.txtCashAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCashAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.DecimalNumber
        Me.txtCashAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Req
        Me.txtCashAmt.EnterColor = System.Drawing.Color.Empty
        Me.txtCashAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotReq
        Me.txtCashAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtCashAmt.LeaveColor = System.Drawing.Color.Empty
        Me.txtCashAmt.Location = New System.Drawing.Point(104, 72)
        Me.txtCashAmt.MyText = Nothing
        Me.txtCashAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtCashAmt.Name = "txtCashAmt"
        Me.txtCashAmt.SecurityCode = Nothing
        Me.txtCashAmt.Size = New System.Drawing.Size(96, 22)
        Me.txtCashAmt.TabIndex = 598
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 43)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(96, 16)
        Me.Label19.TabIndex = 595
        Me.Label19.Text = "Voucher Amt."
        '
        'txtCardAmt
        '
        Me.txtCardAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCardAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.DecimalNumber
        Me.txtCardAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Req
        Me.txtCardAmt.EnterColor = System.Drawing.Color.Empty
        Me.txtCardAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotReq
        Me.txtCardAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtCardAmt.LeaveColor = System.Drawing.Color.Empty
        Me.txtCardAmt.Location = New System.Drawing.Point(104, 40)
        Me.txtCardAmt.MyText = Nothing
        Me.txtCardAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtCardAmt.Name = "txtCardAmt"
        Me.txtCardAmt.SecurityCode = Nothing
        Me.txtCardAmt.Size = New System.Drawing.Size(96, 22)
        Me.txtCardAmt.TabIndex = 596
        '
        'txtNetPayable
        '
        Me.txtNetPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNetPayable.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.DecimalNumber
        Me.txtNetPayable.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Req
        Me.txtNetPayable.EnterColor = System.Drawing.Color.Empty
        Me.txtNetPayable.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotReq
        Me.txtNetPayable.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtNetPayable.LeaveColor = System.Drawing.Color.Empty
        Me.txtNetPayable.Location = New System.Drawing.Point(104, 8)
        Me.txtNetPayable.MyText = Nothing
        Me.txtNetPayable.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtNetPayable.Name = "txtNetPayable"
        Me.txtNetPayable.SecurityCode = Nothing
        Me.txtNetPayable.Size = New System.Drawing.Size(96, 22)
        Me.txtNetPayable.TabIndex = 595
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(8, 11)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(104, 16)
        Me.Label20.TabIndex = 596
        Me.Label20.Text = "Net Payable"
        '
        'rbByCard
        '
        Me.rbByCard.BackColor = System.Drawing.Color.Transparent
        Me.rbByCard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbByCard.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbByCard.Location = New System.Drawing.Point(520, 11)
        Me.rbByCard.Name = "rbByCard"
        Me.rbByCard.Size = New System.Drawing.Size(120, 16)
        Me.rbByCard.TabIndex = 55
        Me.rbByCard.Text = "By Voucher"
        Me.rbByCard.UseVisualStyleBackColor = False
        '
        'rbByCash
        '
        Me.rbByCash.BackColor = System.Drawing.Color.Transparent
        Me.rbByCash.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbByCash.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbByCash.Location = New System.Drawing.Point(440, 11)
        Me.rbByCash.Name = "rbByCash"
        Me.rbByCash.Size = New System.Drawing.Size(88, 16)
        Me.rbByCash.TabIndex = 55
        Me.rbByCash.Text = "By Cash"
        Me.rbByCash.UseVisualStyleBackColor = False
        '
        'pnlBalance
        '
        Me.pnlBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBalance.Controls.Add(Me.TxtTotalSale)
        Me.pnlBalance.Controls.Add(Me.Label29)
        Me.pnlBalance.Controls.Add(Me.Label28)
        Me.pnlBalance.Controls.Add(Me.TxtIncentive)
        Me.pnlBalance.Controls.Add(Me.Label17)
        Me.pnlBalance.Controls.Add(Me.TxtBalCDisc)
        Me.pnlBalance.Controls.Add(Me.Label18)
        Me.pnlBalance.Controls.Add(Me.TxtBalPVoucher)
        Me.pnlBalance.Controls.Add(Me.Label27)
        Me.pnlBalance.Controls.Add(Me.TxtBalEMoney)
        Me.pnlBalance.Controls.Add(Me.Label26)
        Me.pnlBalance.Controls.Add(Me.Label25)
        Me.pnlBalance.Controls.Add(Me.Label23)
        Me.pnlBalance.Controls.Add(Me.TxtBalTotalAmt)
        Me.pnlBalance.Controls.Add(Me.Label24)
        Me.pnlBalance.Controls.Add(Me.TxtDrBal)
        Me.pnlBalance.Controls.Add(Me.Label22)
        Me.pnlBalance.Controls.Add(Me.txtAvalBal)
        Me.pnlBalance.Controls.Add(Me.txtCrLimit)
        Me.pnlBalance.Controls.Add(Me.txtBal)
        Me.pnlBalance.Location = New System.Drawing.Point(584, 310)
        Me.pnlBalance.Name = "pnlBalance"
        Me.pnlBalance.Size = New System.Drawing.Size(248, 232)
        Me.pnlBalance.TabIndex = 595
        Me.pnlBalance.Visible = False
        '
        'TxtTotalSale
        '
        Me.TxtTotalSale.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtTotalSale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTotalSale.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.DecimalNumber
        Me.TxtTotalSale.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Req
        Me.TxtTotalSale.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalSale.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotReq
        Me.TxtTotalSale.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalSale.LeaveColor = System.Drawing.Color.Empty
        Me.TxtTotalSale.Location = New System.Drawing.Point(120, 232)
        Me.TxtTotalSale.MyText = Nothing
        Me.TxtTotalSale.MyTextBoxColor = System.Drawing.Color.White
        Me.TxtTotalSale.Name = "TxtTotalSale"
        Me.TxtTotalSale.ReadOnly = True
        Me.TxtTotalSale.SecurityCode = Nothing
        Me.TxtTotalSale.Size = New System.Drawing.Size(120, 22)
        Me.TxtTotalSale.TabIndex = 24555
        Me.TxtTotalSale.Visible = False
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(-17, 232)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(128, 16)
        Me.Label29.TabIndex = 24554
        Me.Label29.Text = "Total Sale (-)"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label29.Visible = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(2, 82)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(118, 13)
        Me.Label28.TabIndex = 15080
        Me.Label28.Text = "Payout Incentive"
        '
        'TxtIncentive
        '
        Me.TxtIncentive.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtIncentive.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtIncentive.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.DecimalNumber
        Me.TxtIncentive.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Req
        Me.TxtIncentive.EnterColor = System.Drawing.Color.Empty
        Me.TxtIncentive.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotReq
        Me.TxtIncentive.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtIncentive.LeaveColor = System.Drawing.Color.Empty
        Me.TxtIncentive.Location = New System.Drawing.Point(120, 77)
        Me.TxtIncentive.MyText = Nothing
        Me.TxtIncentive.MyTextBoxColor = System.Drawing.Color.White
        Me.TxtIncentive.Name = "TxtIncentive"
        Me.TxtIncentive.ReadOnly = True
        Me.TxtIncentive.SecurityCode = Nothing
        Me.TxtIncentive.Size = New System.Drawing.Size(120, 22)
        Me.TxtIncentive.TabIndex = 15081
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(28, 57)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(90, 13)
        Me.Label17.TabIndex = 15078
        Me.Label17.Text = "Coupon Disc."
        '
        'TxtBalCDisc
        '
        Me.TxtBalCDisc.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtBalCDisc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBalCDisc.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.DecimalNumber
        Me.TxtBalCDisc.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Req
        Me.TxtBalCDisc.EnterColor = System.Drawing.Color.Empty
        Me.TxtBalCDisc.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotReq
        Me.TxtBalCDisc.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtBalCDisc.LeaveColor = System.Drawing.Color.Empty
        Me.TxtBalCDisc.Location = New System.Drawing.Point(120, 53)
        Me.TxtBalCDisc.MyText = Nothing
        Me.TxtBalCDisc.MyTextBoxColor = System.Drawing.Color.White
        Me.TxtBalCDisc.Name = "TxtBalCDisc"
        Me.TxtBalCDisc.ReadOnly = True
        Me.TxtBalCDisc.SecurityCode = Nothing
        Me.TxtBalCDisc.Size = New System.Drawing.Size(120, 22)
        Me.TxtBalCDisc.TabIndex = 15079
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(20, 33)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(98, 13)
        Me.Label18.TabIndex = 15076
        Me.Label18.Text = "Prod. Voucher"
        '
        'TxtBalPVoucher
        '
        Me.TxtBalPVoucher.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtBalPVoucher.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBalPVoucher.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.DecimalNumber
        Me.TxtBalPVoucher.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Req
        Me.TxtBalPVoucher.EnterColor = System.Drawing.Color.Empty
        Me.TxtBalPVoucher.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotReq
        Me.TxtBalPVoucher.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtBalPVoucher.LeaveColor = System.Drawing.Color.Empty
        Me.TxtBalPVoucher.Location = New System.Drawing.Point(120, 29)
        Me.TxtBalPVoucher.MyText = Nothing
        Me.TxtBalPVoucher.MyTextBoxColor = System.Drawing.Color.White
        Me.TxtBalPVoucher.Name = "TxtBalPVoucher"
        Me.TxtBalPVoucher.ReadOnly = True
        Me.TxtBalPVoucher.SecurityCode = Nothing
        Me.TxtBalPVoucher.Size = New System.Drawing.Size(120, 22)
        Me.TxtBalPVoucher.TabIndex = 15077
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(33, 8)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(84, 13)
        Me.Label27.TabIndex = 15074
        Me.Label27.Text = "Veldato Money"
        '
        'TxtBalEMoney
        '
        Me.TxtBalEMoney.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtBalEMoney.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBalEMoney.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.DecimalNumber
        Me.TxtBalEMoney.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Req
        Me.TxtBalEMoney.EnterColor = System.Drawing.Color.Empty
        Me.TxtBalEMoney.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotReq
        Me.TxtBalEMoney.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtBalEMoney.LeaveColor = System.Drawing.Color.Empty
        Me.TxtBalEMoney.Location = New System.Drawing.Point(120, 5)
        Me.TxtBalEMoney.MyText = Nothing
        Me.TxtBalEMoney.MyTextBoxColor = System.Drawing.Color.White
        Me.TxtBalEMoney.Name = "TxtBalEMoney"
        Me.TxtBalEMoney.ReadOnly = True
        Me.TxtBalEMoney.SecurityCode = Nothing
        Me.TxtBalEMoney.Size = New System.Drawing.Size(120, 22)
        Me.TxtBalEMoney.TabIndex = 15075
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(18, 101)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(92, 26)
        Me.Label26.TabIndex = 15073
        Me.Label26.Text = "Upto Date Cr. Balance"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(31, 130)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(82, 13)
        Me.Label25.TabIndex = 15072
        Me.Label25.Text = "Credit Limit"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(23, 153)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(94, 13)
        Me.Label23.TabIndex = 15070
        Me.Label23.Text = "Total Amount"
        '
        'TxtBalTotalAmt
        '
        Me.TxtBalTotalAmt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtBalTotalAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBalTotalAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.DecimalNumber
        Me.TxtBalTotalAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Req
        Me.TxtBalTotalAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtBalTotalAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotReq
        Me.TxtBalTotalAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtBalTotalAmt.ForeColor = System.Drawing.Color.Black
        Me.TxtBalTotalAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtBalTotalAmt.Location = New System.Drawing.Point(120, 149)
        Me.TxtBalTotalAmt.MyText = Nothing
        Me.TxtBalTotalAmt.MyTextBoxColor = System.Drawing.Color.White
        Me.TxtBalTotalAmt.Name = "TxtBalTotalAmt"
        Me.TxtBalTotalAmt.ReadOnly = True
        Me.TxtBalTotalAmt.SecurityCode = Nothing
        Me.TxtBalTotalAmt.Size = New System.Drawing.Size(120, 22)
        Me.TxtBalTotalAmt.TabIndex = 15071
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(18, 172)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(96, 32)
        Me.Label24.TabIndex = 15068
        Me.Label24.Text = "Upto Date Dr. Balance (-)"
        '
        'TxtDrBal
        '
        Me.TxtDrBal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtDrBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDrBal.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.DecimalNumber
        Me.TxtDrBal.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Req
        Me.TxtDrBal.EnterColor = System.Drawing.Color.Empty
        Me.TxtDrBal.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotReq
        Me.TxtDrBal.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtDrBal.ForeColor = System.Drawing.Color.Black
        Me.TxtDrBal.LeaveColor = System.Drawing.Color.Empty
        Me.TxtDrBal.Location = New System.Drawing.Point(120, 173)
        Me.TxtDrBal.MyText = Nothing
        Me.TxtDrBal.MyTextBoxColor = System.Drawing.Color.White
        Me.TxtDrBal.Name = "TxtDrBal"
        Me.TxtDrBal.ReadOnly = True
        Me.TxtDrBal.SecurityCode = Nothing
        Me.TxtDrBal.Size = New System.Drawing.Size(120, 22)
        Me.TxtDrBal.TabIndex = 15069
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(1, 203)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(103, 13)
        Me.Label22.TabIndex = 601
        Me.Label22.Tag = "Old Cptn: Avail.Balance (29Aug12)"
        Me.Label22.Text = "Purchase Limit"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAvalBal
        '
        Me.txtAvalBal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtAvalBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAvalBal.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.DecimalNumber
        Me.txtAvalBal.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Req
        Me.txtAvalBal.EnterColor = System.Drawing.Color.Empty
        Me.txtAvalBal.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotReq
        Me.txtAvalBal.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtAvalBal.ForeColor = System.Drawing.Color.Black
        Me.txtAvalBal.LeaveColor = System.Drawing.Color.Empty
        Me.txtAvalBal.Location = New System.Drawing.Point(120, 200)
        Me.txtAvalBal.MyText = Nothing
        Me.txtAvalBal.MyTextBoxColor = System.Drawing.Color.White
        Me.txtAvalBal.Name = "txtAvalBal"
        Me.txtAvalBal.SecurityCode = Nothing
        Me.txtAvalBal.Size = New System.Drawing.Size(120, 22)
        Me.txtAvalBal.TabIndex = 600
        '
        'txtCrLimit
        '
        Me.txtCrLimit.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtCrLimit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCrLimit.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.DecimalNumber
        Me.txtCrLimit.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Req
        Me.txtCrLimit.EnterColor = System.Drawing.Color.Empty
        Me.txtCrLimit.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotReq
        Me.txtCrLimit.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtCrLimit.ForeColor = System.Drawing.Color.Black
        Me.txtCrLimit.LeaveColor = System.Drawing.Color.Empty
        Me.txtCrLimit.Location = New System.Drawing.Point(120, 125)
        Me.txtCrLimit.MyText = Nothing
        Me.txtCrLimit.MyTextBoxColor = System.Drawing.Color.White
        Me.txtCrLimit.Name = "txtCrLimit"
        Me.txtCrLimit.SecurityCode = Nothing
        Me.txtCrLimit.Size = New System.Drawing.Size(120, 22)
        Me.txtCrLimit.TabIndex = 598
        '
        'txtBal
        '
        Me.txtBal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBal.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.DecimalNumber
        Me.txtBal.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Req
        Me.txtBal.EnterColor = System.Drawing.Color.Empty
        Me.txtBal.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotReq
        Me.txtBal.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtBal.ForeColor = System.Drawing.Color.Black
        Me.txtBal.LeaveColor = System.Drawing.Color.Empty
        Me.txtBal.Location = New System.Drawing.Point(120, 101)
        Me.txtBal.MyText = Nothing
        Me.txtBal.MyTextBoxColor = System.Drawing.Color.White
        Me.txtBal.Name = "txtBal"
        Me.txtBal.SecurityCode = Nothing
        Me.txtBal.Size = New System.Drawing.Size(120, 22)
        Me.txtBal.TabIndex = 596
        '
        'cmbSave
        '
        Me.cmbSave.BackgroundImage = CType(resources.GetObject("cmbSave.BackgroundImage"), System.Drawing.Image)
        Me.cmbSave.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSave.Location = New System.Drawing.Point(16, 512)
        Me.cmbSave.Name = "cmbSave"
        Me.cmbSave.Size = New System.Drawing.Size(80, 24)
        Me.cmbSave.TabIndex = 590
        Me.cmbSave.Text = "Save"
        '
        'cmdExit
        '
        Me.cmdExit.BackgroundImage = CType(resources.GetObject("cmdExit.BackgroundImage"), System.Drawing.Image)
        Me.cmdExit.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.Location = New System.Drawing.Point(104, 512)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(80, 24)
        Me.cmdExit.TabIndex = 589
        Me.cmdExit.Text = "Exit"
        '
        'dtFormSeries
        '
        Me.dtFormSeries.CheckedImage = CType(resources.GetObject("dtFormSeries.CheckedImage"), System.Drawing.Bitmap)
        Me.dtFormSeries.Cols = 3
        Me.dtFormSeries.DisplayRowNumber = True
        Me.dtFormSeries.Location = New System.Drawing.Point(296, 304)
        Me.dtFormSeries.Name = "dtFormSeries"
        Me.dtFormSeries.Rows = 2
        Me.dtFormSeries.Size = New System.Drawing.Size(264, 40)
        Me.dtFormSeries.TabIndex = 588
        Me.dtFormSeries.UncheckedImage = CType(resources.GetObject("dtFormSeries.UncheckedImage"), System.Drawing.Bitmap)
        '
        'dtpBillDate
        '
        Me.dtpBillDate.CalendarFont = New System.Drawing.Font("Monotype Corsiva", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpBillDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpBillDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpBillDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBillDate.Location = New System.Drawing.Point(440, 37)
        Me.dtpBillDate.Name = "dtpBillDate"
        Me.dtpBillDate.Size = New System.Drawing.Size(184, 21)
        Me.dtpBillDate.TabIndex = 1
        Me.dtpBillDate.Value = New Date(2008, 1, 17, 0, 0, 0, 0)
        '
        'lvwParty
        '
        Me.lvwParty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwParty.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.PartyName})
        Me.lvwParty.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvwParty.FullRowSelect = True
        Me.lvwParty.GridLines = True
        Me.lvwParty.Location = New System.Drawing.Point(144, 86)
        Me.lvwParty.Name = "lvwParty"
        Me.lvwParty.Size = New System.Drawing.Size(384, 200)
        Me.lvwParty.TabIndex = 3
        Me.lvwParty.UseCompatibleStateImageBehavior = False
        Me.lvwParty.View = System.Windows.Forms.View.Details
        '
        'PartyName
        '
        Me.PartyName.Text = "Party Name"
        Me.PartyName.Width = 360
        '
        'txtPartyName
        '
        Me.txtPartyName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPartyName.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphabetAndSpace
        Me.txtPartyName.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.NotReq
        Me.txtPartyName.EnterColor = System.Drawing.Color.Empty
        Me.txtPartyName.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotReq
        Me.txtPartyName.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtPartyName.LeaveColor = System.Drawing.Color.Empty
        Me.txtPartyName.Location = New System.Drawing.Point(144, 63)
        Me.txtPartyName.MyText = Nothing
        Me.txtPartyName.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtPartyName.Name = "txtPartyName"
        Me.txtPartyName.SecurityCode = Nothing
        Me.txtPartyName.Size = New System.Drawing.Size(480, 22)
        Me.txtPartyName.TabIndex = 2
        '
        'dtInward
        '
        Me.dtInward.AutoSize = True
        Me.dtInward.BorderStyle = FlexCell.Grid.BorderStyleEnum.FixedSingle
        Me.dtInward.CheckedImage = CType(resources.GetObject("dtInward.CheckedImage"), System.Drawing.Bitmap)
        Me.dtInward.Cols = 10
        Me.dtInward.DefaultFont = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtInward.DisplayRowNumber = True
        Me.dtInward.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtInward.Location = New System.Drawing.Point(16, 170)
        Me.dtInward.Name = "dtInward"
        Me.dtInward.NullText = "0"
        Me.dtInward.Rows = 2
        Me.dtInward.Size = New System.Drawing.Size(800, 128)
        Me.dtInward.TabIndex = 8
        Me.dtInward.UncheckedImage = CType(resources.GetObject("dtInward.UncheckedImage"), System.Drawing.Bitmap)
        '
        'cmbCategory
        '
        Me.cmbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategory.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCategory.Location = New System.Drawing.Point(144, 37)
        Me.cmbCategory.Name = "cmbCategory"
        Me.cmbCategory.Size = New System.Drawing.Size(184, 21)
        Me.cmbCategory.TabIndex = 0
        '
        'cmbBank
        '
        Me.cmbBank.Location = New System.Drawing.Point(440, 141)
        Me.cmbBank.Name = "cmbBank"
        Me.cmbBank.Size = New System.Drawing.Size(184, 21)
        Me.cmbBank.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(344, 144)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 13)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Bank Name"
        '
        'txtChAmt
        '
        Me.txtChAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtChAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.IntegerNo
        Me.txtChAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Req
        Me.txtChAmt.EnterColor = System.Drawing.Color.Empty
        Me.txtChAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotReq
        Me.txtChAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtChAmt.LeaveColor = System.Drawing.Color.Empty
        Me.txtChAmt.Location = New System.Drawing.Point(144, 141)
        Me.txtChAmt.MyText = Nothing
        Me.txtChAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtChAmt.Name = "txtChAmt"
        Me.txtChAmt.SecurityCode = Nothing
        Me.txtChAmt.Size = New System.Drawing.Size(184, 22)
        Me.txtChAmt.TabIndex = 6
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(11, 142)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(107, 13)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = " Ch/DD Amount"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(337, 118)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 13)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = " Ch/DD Date"
        '
        'txtChNo
        '
        Me.txtChNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtChNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.IntegerNo
        Me.txtChNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Req
        Me.txtChNo.EnterColor = System.Drawing.Color.Empty
        Me.txtChNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotReq
        Me.txtChNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtChNo.LeaveColor = System.Drawing.Color.Empty
        Me.txtChNo.Location = New System.Drawing.Point(144, 115)
        Me.txtChNo.MyText = Nothing
        Me.txtChNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtChNo.Name = "txtChNo"
        Me.txtChNo.SecurityCode = Nothing
        Me.txtChNo.Size = New System.Drawing.Size(184, 22)
        Me.txtChNo.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(11, 116)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(79, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = " Ch/DD NO."
        '
        'txtPartyCode
        '
        Me.txtPartyCode.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtPartyCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPartyCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.DecimalNumber
        Me.txtPartyCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Req
        Me.txtPartyCode.EnterColor = System.Drawing.Color.Empty
        Me.txtPartyCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotReq
        Me.txtPartyCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtPartyCode.LeaveColor = System.Drawing.Color.Empty
        Me.txtPartyCode.Location = New System.Drawing.Point(440, 89)
        Me.txtPartyCode.MyText = Nothing
        Me.txtPartyCode.MyTextBoxColor = System.Drawing.Color.White
        Me.txtPartyCode.Name = "txtPartyCode"
        Me.txtPartyCode.SecurityCode = Nothing
        Me.txtPartyCode.Size = New System.Drawing.Size(184, 22)
        Me.txtPartyCode.TabIndex = 800
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(344, 92)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Party Code"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 65)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Party Name"
        '
        'rbWithoutCForm
        '
        Me.rbWithoutCForm.BackColor = System.Drawing.Color.Transparent
        Me.rbWithoutCForm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbWithoutCForm.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbWithoutCForm.Location = New System.Drawing.Point(136, 12)
        Me.rbWithoutCForm.Name = "rbWithoutCForm"
        Me.rbWithoutCForm.Size = New System.Drawing.Size(136, 16)
        Me.rbWithoutCForm.TabIndex = 3
        Me.rbWithoutCForm.Text = "Without C Form"
        Me.rbWithoutCForm.UseVisualStyleBackColor = False
        '
        'rbWithCForm
        '
        Me.rbWithCForm.BackColor = System.Drawing.Color.Transparent
        Me.rbWithCForm.Checked = True
        Me.rbWithCForm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbWithCForm.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbWithCForm.Location = New System.Drawing.Point(16, 12)
        Me.rbWithCForm.Name = "rbWithCForm"
        Me.rbWithCForm.Size = New System.Drawing.Size(104, 16)
        Me.rbWithCForm.TabIndex = 3
        Me.rbWithCForm.TabStop = True
        Me.rbWithCForm.Text = "With C Form"
        Me.rbWithCForm.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Select Category"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(344, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Bill Date"
        '
        'dtpChDate
        '
        Me.dtpChDate.CalendarFont = New System.Drawing.Font("Monotype Corsiva", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpChDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpChDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpChDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpChDate.Location = New System.Drawing.Point(440, 115)
        Me.dtpChDate.Name = "dtpChDate"
        Me.dtpChDate.Size = New System.Drawing.Size(184, 21)
        Me.dtpChDate.TabIndex = 5
        Me.dtpChDate.Value = New Date(2008, 1, 17, 0, 0, 0, 0)
        '
        'pnlInfo
        '
        Me.pnlInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlInfo.Controls.Add(Me.Label37)
        Me.pnlInfo.Controls.Add(Me.TxtTotalPV)
        Me.pnlInfo.Controls.Add(Me.Label11)
        Me.pnlInfo.Controls.Add(Me.Label15)
        Me.pnlInfo.Controls.Add(Me.Label16)
        Me.pnlInfo.Controls.Add(Me.Label12)
        Me.pnlInfo.Controls.Add(Me.txtTax)
        Me.pnlInfo.Controls.Add(Me.txtRndOff)
        Me.pnlInfo.Controls.Add(Me.txtTotalAmt)
        Me.pnlInfo.Controls.Add(Me.txtTotBv)
        Me.pnlInfo.Controls.Add(Me.txtTotKitBv)
        Me.pnlInfo.Controls.Add(Me.Label14)
        Me.pnlInfo.Controls.Add(Me.Label13)
        Me.pnlInfo.Controls.Add(Me.txtPayable)
        Me.pnlInfo.Location = New System.Drawing.Point(16, 304)
        Me.pnlInfo.Name = "pnlInfo"
        Me.pnlInfo.Size = New System.Drawing.Size(272, 200)
        Me.pnlInfo.TabIndex = 600
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(8, 62)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(68, 13)
        Me.Label37.TabIndex = 829
        Me.Label37.Text = "Total P.V."
        '
        'TxtTotalPV
        '
        Me.TxtTotalPV.BackColor = System.Drawing.Color.White
        Me.TxtTotalPV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTotalPV.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.DecimalNumber
        Me.TxtTotalPV.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Req
        Me.TxtTotalPV.Enabled = False
        Me.TxtTotalPV.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalPV.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotReq
        Me.TxtTotalPV.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalPV.LeaveColor = System.Drawing.Color.Empty
        Me.TxtTotalPV.Location = New System.Drawing.Point(112, 60)
        Me.TxtTotalPV.MyText = Nothing
        Me.TxtTotalPV.MyTextBoxColor = System.Drawing.Color.White
        Me.TxtTotalPV.Name = "TxtTotalPV"
        Me.TxtTotalPV.SecurityCode = Nothing
        Me.TxtTotalPV.Size = New System.Drawing.Size(136, 22)
        Me.TxtTotalPV.TabIndex = 830
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 87)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(94, 13)
        Me.Label11.TabIndex = 272
        Me.Label11.Text = "Total Amount"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(8, 10)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(68, 13)
        Me.Label15.TabIndex = 591
        Me.Label15.Text = "Total B.V."
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(8, 36)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(89, 13)
        Me.Label16.TabIndex = 593
        Me.Label16.Text = "Total Kit B.V."
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(8, 114)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(85, 13)
        Me.Label12.TabIndex = 270
        Me.Label12.Text = "Tax Amount"
        '
        'txtTax
        '
        Me.txtTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTax.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.DecimalNumber
        Me.txtTax.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Req
        Me.txtTax.EnterColor = System.Drawing.Color.Empty
        Me.txtTax.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotReq
        Me.txtTax.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtTax.LeaveColor = System.Drawing.Color.Empty
        Me.txtTax.Location = New System.Drawing.Point(112, 114)
        Me.txtTax.MyText = Nothing
        Me.txtTax.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtTax.Name = "txtTax"
        Me.txtTax.SecurityCode = Nothing
        Me.txtTax.Size = New System.Drawing.Size(80, 22)
        Me.txtTax.TabIndex = 271
        '
        'txtRndOff
        '
        Me.txtRndOff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRndOff.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.DecimalNumber
        Me.txtRndOff.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Req
        Me.txtRndOff.EnterColor = System.Drawing.Color.Empty
        Me.txtRndOff.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotReq
        Me.txtRndOff.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtRndOff.LeaveColor = System.Drawing.Color.Empty
        Me.txtRndOff.Location = New System.Drawing.Point(112, 141)
        Me.txtRndOff.MyText = Nothing
        Me.txtRndOff.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtRndOff.Name = "txtRndOff"
        Me.txtRndOff.SecurityCode = Nothing
        Me.txtRndOff.Size = New System.Drawing.Size(80, 22)
        Me.txtRndOff.TabIndex = 275
        '
        'txtTotalAmt
        '
        Me.txtTotalAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.DecimalNumber
        Me.txtTotalAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Req
        Me.txtTotalAmt.EnterColor = System.Drawing.Color.Empty
        Me.txtTotalAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotReq
        Me.txtTotalAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtTotalAmt.LeaveColor = System.Drawing.Color.Empty
        Me.txtTotalAmt.Location = New System.Drawing.Point(112, 87)
        Me.txtTotalAmt.MyText = Nothing
        Me.txtTotalAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtTotalAmt.Name = "txtTotalAmt"
        Me.txtTotalAmt.SecurityCode = Nothing
        Me.txtTotalAmt.Size = New System.Drawing.Size(136, 22)
        Me.txtTotalAmt.TabIndex = 273
        '
        'txtTotBv
        '
        Me.txtTotBv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotBv.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.DecimalNumber
        Me.txtTotBv.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Req
        Me.txtTotBv.EnterColor = System.Drawing.Color.Empty
        Me.txtTotBv.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotReq
        Me.txtTotBv.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtTotBv.LeaveColor = System.Drawing.Color.Empty
        Me.txtTotBv.Location = New System.Drawing.Point(112, 8)
        Me.txtTotBv.MyText = Nothing
        Me.txtTotBv.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtTotBv.Name = "txtTotBv"
        Me.txtTotBv.SecurityCode = Nothing
        Me.txtTotBv.Size = New System.Drawing.Size(136, 22)
        Me.txtTotBv.TabIndex = 592
        '
        'txtTotKitBv
        '
        Me.txtTotKitBv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotKitBv.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.DecimalNumber
        Me.txtTotKitBv.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Req
        Me.txtTotKitBv.EnterColor = System.Drawing.Color.Empty
        Me.txtTotKitBv.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotReq
        Me.txtTotKitBv.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtTotKitBv.LeaveColor = System.Drawing.Color.Empty
        Me.txtTotKitBv.Location = New System.Drawing.Point(112, 34)
        Me.txtTotKitBv.MyText = Nothing
        Me.txtTotKitBv.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtTotKitBv.Name = "txtTotKitBv"
        Me.txtTotKitBv.SecurityCode = Nothing
        Me.txtTotKitBv.Size = New System.Drawing.Size(136, 22)
        Me.txtTotKitBv.TabIndex = 594
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(8, 141)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(54, 13)
        Me.Label14.TabIndex = 274
        Me.Label14.Text = "Rnd Off"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(8, 168)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(85, 13)
        Me.Label13.TabIndex = 269
        Me.Label13.Text = "Net Payable"
        '
        'txtPayable
        '
        Me.txtPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPayable.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.DecimalNumber
        Me.txtPayable.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Req
        Me.txtPayable.EnterColor = System.Drawing.Color.Empty
        Me.txtPayable.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotReq
        Me.txtPayable.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtPayable.LeaveColor = System.Drawing.Color.Empty
        Me.txtPayable.Location = New System.Drawing.Point(112, 168)
        Me.txtPayable.MyText = Nothing
        Me.txtPayable.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtPayable.Name = "txtPayable"
        Me.txtPayable.SecurityCode = Nothing
        Me.txtPayable.Size = New System.Drawing.Size(136, 22)
        Me.txtPayable.TabIndex = 268
        '
        'txtScard
        '
        Me.txtScard.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtScard.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.DecimalNumber
        Me.txtScard.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Req
        Me.txtScard.EnterColor = System.Drawing.Color.Empty
        Me.txtScard.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotReq
        Me.txtScard.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtScard.LeaveColor = System.Drawing.Color.Empty
        Me.txtScard.Location = New System.Drawing.Point(296, 395)
        Me.txtScard.MyText = Nothing
        Me.txtScard.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtScard.Name = "txtScard"
        Me.txtScard.SecurityCode = Nothing
        Me.txtScard.Size = New System.Drawing.Size(96, 22)
        Me.txtScard.TabIndex = 595
        '
        'TxtPassword
        '
        Me.TxtPassword.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPassword.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.DecimalNumber
        Me.TxtPassword.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.NotReq
        Me.TxtPassword.Enabled = False
        Me.TxtPassword.EnterColor = System.Drawing.Color.Empty
        Me.TxtPassword.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotReq
        Me.TxtPassword.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtPassword.LeaveColor = System.Drawing.Color.Empty
        Me.TxtPassword.Location = New System.Drawing.Point(144, 89)
        Me.TxtPassword.MyText = Nothing
        Me.TxtPassword.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtPassword.Name = "TxtPassword"
        Me.TxtPassword.SecurityCode = Nothing
        Me.TxtPassword.Size = New System.Drawing.Size(184, 22)
        Me.TxtPassword.TabIndex = 3
        '
        'lvwBispl
        '
        Me.lvwBispl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwBispl.FullRowSelect = True
        Me.lvwBispl.GridLines = True
        Me.lvwBispl.Location = New System.Drawing.Point(0, 40)
        Me.lvwBispl.Name = "lvwBispl"
        Me.lvwBispl.Size = New System.Drawing.Size(1016, 568)
        Me.lvwBispl.TabIndex = 1
        Me.lvwBispl.UseCompatibleStateImageBehavior = False
        Me.lvwBispl.View = System.Windows.Forms.View.Details
        '
        'frmBill
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1016, 608)
        Me.Controls.Add(Me.pnlBorder)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmBill"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmBill"
        Me.pnlBorder.ResumeLayout(False)
        Me.pnlSearch.ResumeLayout(False)
        Me.pnlSearchControl.ResumeLayout(False)
        Me.pnlSearchControl.PerformLayout()
        Me.pnlControls.ResumeLayout(False)
        Me.pnlControls.PerformLayout()
        Me.pnlDInfo.ResumeLayout(False)
        Me.pnlDInfo.PerformLayout()
        Me.pnlBalance.ResumeLayout(False)
        Me.pnlBalance.PerformLayout()
        Me.pnlInfo.ResumeLayout(False)
        Me.pnlInfo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
