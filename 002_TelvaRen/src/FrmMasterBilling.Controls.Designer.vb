Partial Class FrmMasterBilling
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMasterBilling))
        Me.lblHeader = New System.Windows.Forms.Label
        Me.pnlBorder = New System.Windows.Forms.Panel
        Me.pnlSearch = New System.Windows.Forms.Panel
        Me.pnlSearchControl = New System.Windows.Forms.Panel
        Me.cmdMove = New System.Windows.Forms.Button
        Me.dtSearch = New FlexCell.Grid
        Me.cmbCondition = New System.Windows.Forms.ComboBox
        Me.txtSearch = New NewTexBoxControl.BISPLTextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdGo = New System.Windows.Forms.Button
        Me.pnlControls = New System.Windows.Forms.Panel
        Me.ChkByCash = New System.Windows.Forms.CheckBox
        Me.ChkByEMoney = New System.Windows.Forms.CheckBox
        Me.ChkByCDiscount = New System.Windows.Forms.CheckBox
        Me.ChkByPVoucher = New System.Windows.Forms.CheckBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.TxtAvailEMoney = New NewTexBoxControl.BISPLTextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.TxtEnterEMoney = New NewTexBoxControl.BISPLTextBox
        Me.ChkBxEMoney = New System.Windows.Forms.CheckBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.TxtCouponAmt = New NewTexBoxControl.BISPLTextBox
        Me.PnlProdVoucher = New System.Windows.Forms.Panel
        Me.LblMaxDiscount = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.lblBillAmt = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.lblVValue = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.lblDisc = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.lblAvalBal = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.TxtNoOfCoupons = New NewTexBoxControl.BISPLTextBox
        Me.ChKBxCouponDisc = New System.Windows.Forms.CheckBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.ChKBxProdVoucher = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.pnlDInfo = New System.Windows.Forms.Panel
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtCashAmt = New NewTexBoxControl.BISPLTextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtCardAmt = New NewTexBoxControl.BISPLTextBox
        Me.txtNetPayable = New NewTexBoxControl.BISPLTextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.rbByCard = New System.Windows.Forms.RadioButton
        Me.rbByCash = New System.Windows.Forms.RadioButton
        Me.pnlBalance = New System.Windows.Forms.Panel
        Me.Lable19 = New System.Windows.Forms.Label
        Me.txtAvalBal = New NewTexBoxControl.BISPLTextBox
        Me.cmbSave = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.dtFormSeries = New FlexCell.Grid
        Me.dtpBillDate = New System.Windows.Forms.DateTimePicker
        Me.lvwParty = New System.Windows.Forms.ListView
        Me.PartyName = New System.Windows.Forms.ColumnHeader
        Me.txtPartyName = New NewTexBoxControl.BISPLTextBox
        Me.dtInward = New FlexCell.Grid
        Me.cmbCategory = New System.Windows.Forms.ComboBox
        Me.cmbBank = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtChAmt = New NewTexBoxControl.BISPLTextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtChNo = New NewTexBoxControl.BISPLTextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtPartyCode = New NewTexBoxControl.BISPLTextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.rbWithoutCForm = New System.Windows.Forms.RadioButton
        Me.rbWithCForm = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.dtpChDate = New System.Windows.Forms.DateTimePicker
        Me.pnlInfo = New System.Windows.Forms.Panel
        Me.TxtEMoney = New NewTexBoxControl.BISPLTextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.TxtProdVoucher = New NewTexBoxControl.BISPLTextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtTax = New NewTexBoxControl.BISPLTextBox
        Me.txtRndOff = New NewTexBoxControl.BISPLTextBox
        Me.txtTotalAmt = New NewTexBoxControl.BISPLTextBox
        Me.txtTotBv = New NewTexBoxControl.BISPLTextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtPayable = New NewTexBoxControl.BISPLTextBox
        Me.TxtNetPay = New NewTexBoxControl.BISPLTextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.TxtCouponDisc = New NewTexBoxControl.BISPLTextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.TxtTotalPV = New NewTexBoxControl.BISPLTextBox
        Me.txtScard = New NewTexBoxControl.BISPLTextBox
        Me.TxtPassword = New NewTexBoxControl.BISPLTextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtBal = New NewTexBoxControl.BISPLTextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtCrLimit = New NewTexBoxControl.BISPLTextBox
        Me.txtTotKitBv = New NewTexBoxControl.BISPLTextBox
        Me.TxtRemainVoucherAmt = New NewTexBoxControl.BISPLTextBox
        Me.lvwBispl = New System.Windows.Forms.ListView
        Me.tmCard = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlBorder.SuspendLayout()
        Me.pnlSearch.SuspendLayout()
        Me.pnlSearchControl.SuspendLayout()
        Me.pnlControls.SuspendLayout()
        Me.PnlProdVoucher.SuspendLayout()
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
        Me.lblHeader.Size = New System.Drawing.Size(1040, 40)
        Me.lblHeader.TabIndex = 0
        '
        'pnlBorder
        '
        Me.pnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBorder.Controls.Add(Me.pnlSearch)
        Me.pnlBorder.Controls.Add(Me.pnlControls)
        Me.pnlBorder.Controls.Add(Me.lvwBispl)
        Me.pnlBorder.Controls.Add(Me.lblHeader)
        Me.pnlBorder.Location = New System.Drawing.Point(-8, 0)
        Me.pnlBorder.Name = "pnlBorder"
        Me.pnlBorder.Size = New System.Drawing.Size(1028, 680)
        Me.pnlBorder.TabIndex = 1
        '
        'pnlSearch
        '
        Me.pnlSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSearch.Controls.Add(Me.pnlSearchControl)
        Me.pnlSearch.Location = New System.Drawing.Point(0, 48)
        Me.pnlSearch.Name = "pnlSearch"
        Me.pnlSearch.Size = New System.Drawing.Size(176, 624)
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
        Me.pnlSearchControl.Location = New System.Drawing.Point(6, -1)
        Me.pnlSearchControl.Name = "pnlSearchControl"
        Me.pnlSearchControl.Size = New System.Drawing.Size(176, 632)
        Me.pnlSearchControl.TabIndex = 0
        '
        'cmdMove
        '
        Me.cmdMove.BackgroundImage = CType(resources.GetObject("cmdMove.BackgroundImage"), System.Drawing.Image)
        Me.cmdMove.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMove.Location = New System.Drawing.Point(96, 578)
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
        Me.dtSearch.Location = New System.Drawing.Point(-1, 112)
        Me.dtSearch.Name = "dtSearch"
        Me.dtSearch.Rows = 1
        Me.dtSearch.Size = New System.Drawing.Size(174, 462)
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
        Me.txtSearch.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Number
        Me.txtSearch.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Optional
        Me.txtSearch.EnterColor = System.Drawing.Color.Empty
        Me.txtSearch.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Normal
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
        Me.Label2.Text = "  Search Product"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.pnlControls.Controls.Add(Me.ChkByCash)
        Me.pnlControls.Controls.Add(Me.ChkByEMoney)
        Me.pnlControls.Controls.Add(Me.ChkByCDiscount)
        Me.pnlControls.Controls.Add(Me.ChkByPVoucher)
        Me.pnlControls.Controls.Add(Me.Label36)
        Me.pnlControls.Controls.Add(Me.Label34)
        Me.pnlControls.Controls.Add(Me.TxtAvailEMoney)
        Me.pnlControls.Controls.Add(Me.Label35)
        Me.pnlControls.Controls.Add(Me.TxtEnterEMoney)
        Me.pnlControls.Controls.Add(Me.ChkBxEMoney)
        Me.pnlControls.Controls.Add(Me.Label29)
        Me.pnlControls.Controls.Add(Me.TxtCouponAmt)
        Me.pnlControls.Controls.Add(Me.PnlProdVoucher)
        Me.pnlControls.Controls.Add(Me.Label23)
        Me.pnlControls.Controls.Add(Me.TxtNoOfCoupons)
        Me.pnlControls.Controls.Add(Me.ChKBxCouponDisc)
        Me.pnlControls.Controls.Add(Me.Label22)
        Me.pnlControls.Controls.Add(Me.ChKBxProdVoucher)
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
        Me.pnlControls.Controls.Add(Me.Label17)
        Me.pnlControls.Controls.Add(Me.txtBal)
        Me.pnlControls.Controls.Add(Me.Label18)
        Me.pnlControls.Controls.Add(Me.txtCrLimit)
        Me.pnlControls.Controls.Add(Me.txtTotKitBv)
        Me.pnlControls.Controls.Add(Me.TxtRemainVoucherAmt)
        Me.pnlControls.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlControls.Location = New System.Drawing.Point(175, 48)
        Me.pnlControls.Name = "pnlControls"
        Me.pnlControls.Size = New System.Drawing.Size(857, 632)
        Me.pnlControls.TabIndex = 2
        '
        'ChkByCash
        '
        Me.ChkByCash.BackColor = System.Drawing.Color.Transparent
        Me.ChkByCash.Location = New System.Drawing.Point(504, 8)
        Me.ChkByCash.Name = "ChkByCash"
        Me.ChkByCash.Size = New System.Drawing.Size(80, 24)
        Me.ChkByCash.TabIndex = 827
        Me.ChkByCash.Text = "Cash"
        Me.ChkByCash.UseVisualStyleBackColor = False
        '
        'ChkByEMoney
        '
        Me.ChkByEMoney.BackColor = System.Drawing.Color.Transparent
        Me.ChkByEMoney.Location = New System.Drawing.Point(400, 8)
        Me.ChkByEMoney.Name = "ChkByEMoney"
        Me.ChkByEMoney.Size = New System.Drawing.Size(120, 24)
        Me.ChkByEMoney.TabIndex = 826
        Me.ChkByEMoney.Text = "Veldato Money"
        Me.ChkByEMoney.UseVisualStyleBackColor = False
        '
        'ChkByCDiscount
        '
        Me.ChkByCDiscount.BackColor = System.Drawing.Color.Transparent
        Me.ChkByCDiscount.Location = New System.Drawing.Point(272, 8)
        Me.ChkByCDiscount.Name = "ChkByCDiscount"
        Me.ChkByCDiscount.Size = New System.Drawing.Size(120, 24)
        Me.ChkByCDiscount.TabIndex = 825
        Me.ChkByCDiscount.Text = "Discount Coupon"
        Me.ChkByCDiscount.UseVisualStyleBackColor = False
        '
        'ChkByPVoucher
        '
        Me.ChkByPVoucher.BackColor = System.Drawing.Color.Transparent
        Me.ChkByPVoucher.Location = New System.Drawing.Point(144, 8)
        Me.ChkByPVoucher.Name = "ChkByPVoucher"
        Me.ChkByPVoucher.Size = New System.Drawing.Size(120, 24)
        Me.ChkByPVoucher.TabIndex = 824
        Me.ChkByPVoucher.Text = "Product Voucher"
        Me.ChkByPVoucher.UseVisualStyleBackColor = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(30, 13)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(111, 13)
        Me.Label36.TabIndex = 823
        Me.Label36.Text = "Select Paymode"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(376, 342)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(88, 30)
        Me.Label34.TabIndex = 815
        Me.Label34.Text = "Avail. Veldato Money"
        '
        'TxtAvailEMoney
        '
        Me.TxtAvailEMoney.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtAvailEMoney.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAvailEMoney.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Number
        Me.TxtAvailEMoney.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Mandatory
        Me.TxtAvailEMoney.EnterColor = System.Drawing.Color.Empty
        Me.TxtAvailEMoney.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Normal
        Me.TxtAvailEMoney.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtAvailEMoney.LeaveColor = System.Drawing.Color.Empty
        Me.TxtAvailEMoney.Location = New System.Drawing.Point(479, 342)
        Me.TxtAvailEMoney.MyText = Nothing
        Me.TxtAvailEMoney.MyTextBoxColor = System.Drawing.Color.White
        Me.TxtAvailEMoney.Name = "TxtAvailEMoney"
        Me.TxtAvailEMoney.SecurityCode = Nothing
        Me.TxtAvailEMoney.Size = New System.Drawing.Size(100, 22)
        Me.TxtAvailEMoney.TabIndex = 817
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(168, 346)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(96, 13)
        Me.Label35.TabIndex = 818
        Me.Label35.Text = "Enter Amount"
        '
        'TxtEnterEMoney
        '
        Me.TxtEnterEMoney.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtEnterEMoney.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtEnterEMoney.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AmtOnly
        Me.TxtEnterEMoney.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Mandatory
        Me.TxtEnterEMoney.Enabled = False
        Me.TxtEnterEMoney.EnterColor = System.Drawing.Color.Empty
        Me.TxtEnterEMoney.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Normal
        Me.TxtEnterEMoney.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtEnterEMoney.LeaveColor = System.Drawing.Color.Empty
        Me.TxtEnterEMoney.Location = New System.Drawing.Point(269, 342)
        Me.TxtEnterEMoney.MyText = Nothing
        Me.TxtEnterEMoney.MyTextBoxColor = System.Drawing.Color.White
        Me.TxtEnterEMoney.Name = "TxtEnterEMoney"
        Me.TxtEnterEMoney.SecurityCode = Nothing
        Me.TxtEnterEMoney.Size = New System.Drawing.Size(100, 22)
        Me.TxtEnterEMoney.TabIndex = 816
        '
        'ChkBxEMoney
        '
        Me.ChkBxEMoney.BackColor = System.Drawing.Color.Transparent
        Me.ChkBxEMoney.Enabled = False
        Me.ChkBxEMoney.Location = New System.Drawing.Point(40, 341)
        Me.ChkBxEMoney.Name = "ChkBxEMoney"
        Me.ChkBxEMoney.Size = New System.Drawing.Size(120, 24)
        Me.ChkBxEMoney.TabIndex = 814
        Me.ChkBxEMoney.Text = "Veldato Money"
        Me.ChkBxEMoney.UseVisualStyleBackColor = False
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(376, 314)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(96, 16)
        Me.Label29.TabIndex = 811
        Me.Label29.Text = "Coupon Disc."
        '
        'TxtCouponAmt
        '
        Me.TxtCouponAmt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtCouponAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCouponAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Number
        Me.TxtCouponAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Mandatory
        Me.TxtCouponAmt.Enabled = False
        Me.TxtCouponAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtCouponAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Normal
        Me.TxtCouponAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCouponAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtCouponAmt.Location = New System.Drawing.Point(478, 312)
        Me.TxtCouponAmt.MyText = Nothing
        Me.TxtCouponAmt.MyTextBoxColor = System.Drawing.Color.White
        Me.TxtCouponAmt.Name = "TxtCouponAmt"
        Me.TxtCouponAmt.SecurityCode = Nothing
        Me.TxtCouponAmt.Size = New System.Drawing.Size(100, 22)
        Me.TxtCouponAmt.TabIndex = 812
        '
        'PnlProdVoucher
        '
        Me.PnlProdVoucher.BackColor = System.Drawing.Color.Transparent
        Me.PnlProdVoucher.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlProdVoucher.Controls.Add(Me.LblMaxDiscount)
        Me.PnlProdVoucher.Controls.Add(Me.Label24)
        Me.PnlProdVoucher.Controls.Add(Me.lblBillAmt)
        Me.PnlProdVoucher.Controls.Add(Me.Label25)
        Me.PnlProdVoucher.Controls.Add(Me.lblVValue)
        Me.PnlProdVoucher.Controls.Add(Me.Label26)
        Me.PnlProdVoucher.Controls.Add(Me.lblDisc)
        Me.PnlProdVoucher.Controls.Add(Me.Label27)
        Me.PnlProdVoucher.Controls.Add(Me.Label28)
        Me.PnlProdVoucher.Controls.Add(Me.lblAvalBal)
        Me.PnlProdVoucher.Location = New System.Drawing.Point(619, 264)
        Me.PnlProdVoucher.Name = "PnlProdVoucher"
        Me.PnlProdVoucher.Size = New System.Drawing.Size(264, 127)
        Me.PnlProdVoucher.TabIndex = 810
        Me.PnlProdVoucher.Visible = False
        '
        'LblMaxDiscount
        '
        Me.LblMaxDiscount.BackColor = System.Drawing.Color.Transparent
        Me.LblMaxDiscount.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMaxDiscount.Location = New System.Drawing.Point(128, 8)
        Me.LblMaxDiscount.Name = "LblMaxDiscount"
        Me.LblMaxDiscount.Size = New System.Drawing.Size(104, 16)
        Me.LblMaxDiscount.TabIndex = 15083
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(16, 8)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(96, 16)
        Me.Label24.TabIndex = 15082
        Me.Label24.Text = "Max Discount"
        '
        'lblBillAmt
        '
        Me.lblBillAmt.BackColor = System.Drawing.Color.Transparent
        Me.lblBillAmt.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBillAmt.Location = New System.Drawing.Point(128, 80)
        Me.lblBillAmt.Name = "lblBillAmt"
        Me.lblBillAmt.Size = New System.Drawing.Size(104, 16)
        Me.lblBillAmt.TabIndex = 15081
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(16, 80)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(88, 16)
        Me.Label25.TabIndex = 15080
        Me.Label25.Text = "Min.Bill Amt"
        '
        'lblVValue
        '
        Me.lblVValue.BackColor = System.Drawing.Color.Transparent
        Me.lblVValue.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVValue.Location = New System.Drawing.Point(128, 56)
        Me.lblVValue.Name = "lblVValue"
        Me.lblVValue.Size = New System.Drawing.Size(104, 16)
        Me.lblVValue.TabIndex = 15079
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(16, 56)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(96, 16)
        Me.Label26.TabIndex = 15078
        Me.Label26.Text = "Voucher Value"
        '
        'lblDisc
        '
        Me.lblDisc.BackColor = System.Drawing.Color.Transparent
        Me.lblDisc.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisc.Location = New System.Drawing.Point(128, 32)
        Me.lblDisc.Name = "lblDisc"
        Me.lblDisc.Size = New System.Drawing.Size(104, 16)
        Me.lblDisc.TabIndex = 15075
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(16, 32)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(96, 16)
        Me.Label27.TabIndex = 15074
        Me.Label27.Text = "Total Discount"
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(16, 104)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(96, 16)
        Me.Label28.TabIndex = 15076
        Me.Label28.Text = "Aval.Discount"
        '
        'lblAvalBal
        '
        Me.lblAvalBal.BackColor = System.Drawing.Color.Transparent
        Me.lblAvalBal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAvalBal.Location = New System.Drawing.Point(128, 104)
        Me.lblAvalBal.Name = "lblAvalBal"
        Me.lblAvalBal.Size = New System.Drawing.Size(104, 16)
        Me.lblAvalBal.TabIndex = 15077
        Me.lblAvalBal.Visible = False
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(168, 311)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(96, 29)
        Me.Label23.TabIndex = 808
        Me.Label23.Text = "Enter No.Of Disc.Coupons"
        '
        'TxtNoOfCoupons
        '
        Me.TxtNoOfCoupons.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtNoOfCoupons.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNoOfCoupons.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.DigitMinusDot
        Me.TxtNoOfCoupons.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Mandatory
        Me.TxtNoOfCoupons.Enabled = False
        Me.TxtNoOfCoupons.EnterColor = System.Drawing.Color.Empty
        Me.TxtNoOfCoupons.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Normal
        Me.TxtNoOfCoupons.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtNoOfCoupons.LeaveColor = System.Drawing.Color.Empty
        Me.TxtNoOfCoupons.Location = New System.Drawing.Point(269, 312)
        Me.TxtNoOfCoupons.MyText = Nothing
        Me.TxtNoOfCoupons.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtNoOfCoupons.Name = "TxtNoOfCoupons"
        Me.TxtNoOfCoupons.SecurityCode = Nothing
        Me.TxtNoOfCoupons.Size = New System.Drawing.Size(101, 22)
        Me.TxtNoOfCoupons.TabIndex = 21
        '
        'ChKBxCouponDisc
        '
        Me.ChKBxCouponDisc.BackColor = System.Drawing.Color.Transparent
        Me.ChKBxCouponDisc.Enabled = False
        Me.ChKBxCouponDisc.Location = New System.Drawing.Point(40, 311)
        Me.ChKBxCouponDisc.Name = "ChKBxCouponDisc"
        Me.ChKBxCouponDisc.Size = New System.Drawing.Size(120, 24)
        Me.ChKBxCouponDisc.TabIndex = 806
        Me.ChKBxCouponDisc.Text = "Discount Coupon"
        Me.ChKBxCouponDisc.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(16, 261)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(104, 16)
        Me.Label22.TabIndex = 805
        Me.Label22.Text = "Payment Detail"
        '
        'ChKBxProdVoucher
        '
        Me.ChKBxProdVoucher.BackColor = System.Drawing.Color.Transparent
        Me.ChKBxProdVoucher.Enabled = False
        Me.ChKBxProdVoucher.Location = New System.Drawing.Point(40, 281)
        Me.ChKBxProdVoucher.Name = "ChKBxProdVoucher"
        Me.ChKBxProdVoucher.Size = New System.Drawing.Size(120, 24)
        Me.ChKBxProdVoucher.TabIndex = 804
        Me.ChKBxProdVoucher.Text = "Product Voucher"
        Me.ChKBxProdVoucher.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(340, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(108, 13)
        Me.Label3.TabIndex = 803
        Me.Label3.Text = "Enter Password"
        '
        'cmdDelete
        '
        Me.cmdDelete.BackgroundImage = CType(resources.GetObject("cmdDelete.BackgroundImage"), System.Drawing.Image)
        Me.cmdDelete.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.Location = New System.Drawing.Point(592, 504)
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
        Me.pnlDInfo.Location = New System.Drawing.Point(616, 528)
        Me.pnlDInfo.Name = "pnlDInfo"
        Me.pnlDInfo.Size = New System.Drawing.Size(224, 104)
        Me.pnlDInfo.TabIndex = 601
        Me.pnlDInfo.Visible = False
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
        Me.txtCashAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Number
        Me.txtCashAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Mandatory
        Me.txtCashAmt.EnterColor = System.Drawing.Color.Empty
        Me.txtCashAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Normal
        Me.txtCashAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtCashAmt.LeaveColor = System.Drawing.Color.Empty
        Me.txtCashAmt.Location = New System.Drawing.Point(111, 72)
        Me.txtCashAmt.MyText = Nothing
        Me.txtCashAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtCashAmt.Name = "txtCashAmt"
        Me.txtCashAmt.SecurityCode = Nothing
        Me.txtCashAmt.Size = New System.Drawing.Size(104, 22)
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
        Me.txtCardAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Number
        Me.txtCardAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Mandatory
        Me.txtCardAmt.EnterColor = System.Drawing.Color.Empty
        Me.txtCardAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Normal
        Me.txtCardAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtCardAmt.LeaveColor = System.Drawing.Color.Empty
        Me.txtCardAmt.Location = New System.Drawing.Point(111, 40)
        Me.txtCardAmt.MyText = Nothing
        Me.txtCardAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtCardAmt.Name = "txtCardAmt"
        Me.txtCardAmt.SecurityCode = Nothing
        Me.txtCardAmt.Size = New System.Drawing.Size(104, 22)
        Me.txtCardAmt.TabIndex = 596
        '
        'txtNetPayable
        '
        Me.txtNetPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNetPayable.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Number
        Me.txtNetPayable.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Mandatory
        Me.txtNetPayable.EnterColor = System.Drawing.Color.Empty
        Me.txtNetPayable.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Normal
        Me.txtNetPayable.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtNetPayable.LeaveColor = System.Drawing.Color.Empty
        Me.txtNetPayable.Location = New System.Drawing.Point(111, 8)
        Me.txtNetPayable.MyText = Nothing
        Me.txtNetPayable.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtNetPayable.Name = "txtNetPayable"
        Me.txtNetPayable.SecurityCode = Nothing
        Me.txtNetPayable.Size = New System.Drawing.Size(104, 22)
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
        Me.rbByCard.Location = New System.Drawing.Point(520, -8)
        Me.rbByCard.Name = "rbByCard"
        Me.rbByCard.Size = New System.Drawing.Size(96, 16)
        Me.rbByCard.TabIndex = 55
        Me.rbByCard.Text = "By Voucher"
        Me.rbByCard.UseVisualStyleBackColor = False
        Me.rbByCard.Visible = False
        '
        'rbByCash
        '
        Me.rbByCash.BackColor = System.Drawing.Color.Transparent
        Me.rbByCash.Checked = True
        Me.rbByCash.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbByCash.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbByCash.Location = New System.Drawing.Point(440, -8)
        Me.rbByCash.Name = "rbByCash"
        Me.rbByCash.Size = New System.Drawing.Size(88, 16)
        Me.rbByCash.TabIndex = 55
        Me.rbByCash.TabStop = True
        Me.rbByCash.Text = "By Cash"
        Me.rbByCash.UseVisualStyleBackColor = False
        Me.rbByCash.Visible = False
        '
        'pnlBalance
        '
        Me.pnlBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBalance.Controls.Add(Me.Lable19)
        Me.pnlBalance.Controls.Add(Me.txtAvalBal)
        Me.pnlBalance.Location = New System.Drawing.Point(648, 392)
        Me.pnlBalance.Name = "pnlBalance"
        Me.pnlBalance.Size = New System.Drawing.Size(176, 104)
        Me.pnlBalance.TabIndex = 595
        Me.pnlBalance.Visible = False
        '
        'Lable19
        '
        Me.Lable19.BackColor = System.Drawing.Color.Transparent
        Me.Lable19.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lable19.Location = New System.Drawing.Point(16, 74)
        Me.Lable19.Name = "Lable19"
        Me.Lable19.Size = New System.Drawing.Size(64, 16)
        Me.Lable19.TabIndex = 599
        Me.Lable19.Text = "Aval.Bal."
        '
        'txtAvalBal
        '
        Me.txtAvalBal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtAvalBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAvalBal.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Number
        Me.txtAvalBal.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Mandatory
        Me.txtAvalBal.EnterColor = System.Drawing.Color.Empty
        Me.txtAvalBal.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Normal
        Me.txtAvalBal.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtAvalBal.LeaveColor = System.Drawing.Color.Empty
        Me.txtAvalBal.Location = New System.Drawing.Point(80, 72)
        Me.txtAvalBal.MyText = Nothing
        Me.txtAvalBal.MyTextBoxColor = System.Drawing.Color.White
        Me.txtAvalBal.Name = "txtAvalBal"
        Me.txtAvalBal.SecurityCode = Nothing
        Me.txtAvalBal.Size = New System.Drawing.Size(80, 22)
        Me.txtAvalBal.TabIndex = 600
        '
        'cmbSave
        '
        Me.cmbSave.BackgroundImage = CType(resources.GetObject("cmbSave.BackgroundImage"), System.Drawing.Image)
        Me.cmbSave.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSave.Location = New System.Drawing.Point(310, 592)
        Me.cmbSave.Name = "cmbSave"
        Me.cmbSave.Size = New System.Drawing.Size(88, 24)
        Me.cmbSave.TabIndex = 25
        Me.cmbSave.Text = "Save"
        '
        'cmdExit
        '
        Me.cmdExit.BackgroundImage = CType(resources.GetObject("cmdExit.BackgroundImage"), System.Drawing.Image)
        Me.cmdExit.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.Location = New System.Drawing.Point(406, 592)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(88, 24)
        Me.cmdExit.TabIndex = 26
        Me.cmdExit.Text = "Exit"
        '
        'dtFormSeries
        '
        Me.dtFormSeries.CheckedImage = CType(resources.GetObject("dtFormSeries.CheckedImage"), System.Drawing.Bitmap)
        Me.dtFormSeries.Cols = 3
        Me.dtFormSeries.DisplayRowNumber = True
        Me.dtFormSeries.Location = New System.Drawing.Point(632, -24)
        Me.dtFormSeries.Name = "dtFormSeries"
        Me.dtFormSeries.Rows = 2
        Me.dtFormSeries.Size = New System.Drawing.Size(208, 48)
        Me.dtFormSeries.TabIndex = 588
        Me.dtFormSeries.UncheckedImage = CType(resources.GetObject("dtFormSeries.UncheckedImage"), System.Drawing.Bitmap)
        '
        'dtpBillDate
        '
        Me.dtpBillDate.CalendarFont = New System.Drawing.Font("Monotype Corsiva", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpBillDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpBillDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpBillDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBillDate.Location = New System.Drawing.Point(451, 33)
        Me.dtpBillDate.Name = "dtpBillDate"
        Me.dtpBillDate.Size = New System.Drawing.Size(176, 21)
        Me.dtpBillDate.TabIndex = 1
        Me.dtpBillDate.Value = New Date(2011, 11, 26, 0, 0, 0, 0)
        Me.dtpBillDate.Visible = False
        '
        'lvwParty
        '
        Me.lvwParty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwParty.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.PartyName})
        Me.lvwParty.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvwParty.FullRowSelect = True
        Me.lvwParty.GridLines = True
        Me.lvwParty.Location = New System.Drawing.Point(144, 80)
        Me.lvwParty.Name = "lvwParty"
        Me.lvwParty.Size = New System.Drawing.Size(384, 182)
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
        Me.txtPartyName.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Extra
        Me.txtPartyName.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Optional
        Me.txtPartyName.EnterColor = System.Drawing.Color.Empty
        Me.txtPartyName.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Normal
        Me.txtPartyName.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtPartyName.LeaveColor = System.Drawing.Color.Empty
        Me.txtPartyName.Location = New System.Drawing.Point(144, 59)
        Me.txtPartyName.MyText = Nothing
        Me.txtPartyName.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtPartyName.Name = "txtPartyName"
        Me.txtPartyName.SecurityCode = Nothing
        Me.txtPartyName.Size = New System.Drawing.Size(184, 22)
        Me.txtPartyName.TabIndex = 2
        '
        'dtInward
        '
        Me.dtInward.BorderStyle = FlexCell.Grid.BorderStyleEnum.FixedSingle
        Me.dtInward.CheckedImage = CType(resources.GetObject("dtInward.CheckedImage"), System.Drawing.Bitmap)
        Me.dtInward.Cols = 10
        Me.dtInward.DefaultFont = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtInward.DisplayRowNumber = True
        Me.dtInward.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtInward.Location = New System.Drawing.Point(16, 136)
        Me.dtInward.Name = "dtInward"
        Me.dtInward.NullText = "0"
        Me.dtInward.Rows = 2
        Me.dtInward.Size = New System.Drawing.Size(824, 120)
        Me.dtInward.TabIndex = 8
        Me.dtInward.UncheckedImage = CType(resources.GetObject("dtInward.UncheckedImage"), System.Drawing.Bitmap)
        '
        'cmbCategory
        '
        Me.cmbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategory.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCategory.Location = New System.Drawing.Point(144, 34)
        Me.cmbCategory.Name = "cmbCategory"
        Me.cmbCategory.Size = New System.Drawing.Size(184, 21)
        Me.cmbCategory.TabIndex = 0
        '
        'cmbBank
        '
        Me.cmbBank.Location = New System.Drawing.Point(712, 109)
        Me.cmbBank.Name = "cmbBank"
        Me.cmbBank.Size = New System.Drawing.Size(128, 21)
        Me.cmbBank.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(632, 112)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 16)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Bank Name"
        '
        'txtChAmt
        '
        Me.txtChAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtChAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.DigitMinusDot
        Me.txtChAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Mandatory
        Me.txtChAmt.EnterColor = System.Drawing.Color.Empty
        Me.txtChAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Normal
        Me.txtChAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtChAmt.LeaveColor = System.Drawing.Color.Empty
        Me.txtChAmt.Location = New System.Drawing.Point(451, 109)
        Me.txtChAmt.MyText = Nothing
        Me.txtChAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtChAmt.Name = "txtChAmt"
        Me.txtChAmt.SecurityCode = Nothing
        Me.txtChAmt.Size = New System.Drawing.Size(176, 22)
        Me.txtChAmt.TabIndex = 6
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(334, 113)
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
        Me.Label8.Location = New System.Drawing.Point(26, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 13)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = " Ch/DD Date"
        '
        'txtChNo
        '
        Me.txtChNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtChNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.DigitMinusDot
        Me.txtChNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Mandatory
        Me.txtChNo.EnterColor = System.Drawing.Color.Empty
        Me.txtChNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Normal
        Me.txtChNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtChNo.LeaveColor = System.Drawing.Color.Empty
        Me.txtChNo.Location = New System.Drawing.Point(451, 84)
        Me.txtChNo.MyText = Nothing
        Me.txtChNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtChNo.Name = "txtChNo"
        Me.txtChNo.SecurityCode = Nothing
        Me.txtChNo.Size = New System.Drawing.Size(176, 22)
        Me.txtChNo.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(334, 89)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(79, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = " Ch/DD NO."
        '
        'txtPartyCode
        '
        Me.txtPartyCode.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtPartyCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPartyCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Number
        Me.txtPartyCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Mandatory
        Me.txtPartyCode.EnterColor = System.Drawing.Color.Empty
        Me.txtPartyCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Normal
        Me.txtPartyCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtPartyCode.LeaveColor = System.Drawing.Color.Empty
        Me.txtPartyCode.Location = New System.Drawing.Point(144, 84)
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
        Me.Label5.Location = New System.Drawing.Point(30, 85)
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
        Me.Label4.Location = New System.Drawing.Point(30, 60)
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
        Me.rbWithoutCForm.Location = New System.Drawing.Point(136, -8)
        Me.rbWithoutCForm.Name = "rbWithoutCForm"
        Me.rbWithoutCForm.Size = New System.Drawing.Size(136, 16)
        Me.rbWithoutCForm.TabIndex = 3
        Me.rbWithoutCForm.Text = "Without C Form"
        Me.rbWithoutCForm.UseVisualStyleBackColor = False
        '
        'rbWithCForm
        '
        Me.rbWithCForm.BackColor = System.Drawing.Color.Transparent
        Me.rbWithCForm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbWithCForm.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbWithCForm.Location = New System.Drawing.Point(16, -8)
        Me.rbWithCForm.Name = "rbWithCForm"
        Me.rbWithCForm.Size = New System.Drawing.Size(104, 16)
        Me.rbWithCForm.TabIndex = 3
        Me.rbWithCForm.Text = "With C Form"
        Me.rbWithCForm.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(30, 36)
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
        Me.Label6.Location = New System.Drawing.Point(340, 36)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Bill Date"
        Me.Label6.Visible = False
        '
        'dtpChDate
        '
        Me.dtpChDate.CalendarFont = New System.Drawing.Font("Monotype Corsiva", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpChDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpChDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpChDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpChDate.Location = New System.Drawing.Point(144, 110)
        Me.dtpChDate.Name = "dtpChDate"
        Me.dtpChDate.Size = New System.Drawing.Size(184, 21)
        Me.dtpChDate.TabIndex = 5
        Me.dtpChDate.Value = New Date(2011, 11, 26, 0, 0, 0, 0)
        '
        'pnlInfo
        '
        Me.pnlInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlInfo.Controls.Add(Me.TxtEMoney)
        Me.pnlInfo.Controls.Add(Me.Label33)
        Me.pnlInfo.Controls.Add(Me.Label31)
        Me.pnlInfo.Controls.Add(Me.TxtProdVoucher)
        Me.pnlInfo.Controls.Add(Me.Label11)
        Me.pnlInfo.Controls.Add(Me.Label15)
        Me.pnlInfo.Controls.Add(Me.Label16)
        Me.pnlInfo.Controls.Add(Me.Label12)
        Me.pnlInfo.Controls.Add(Me.txtTax)
        Me.pnlInfo.Controls.Add(Me.txtRndOff)
        Me.pnlInfo.Controls.Add(Me.txtTotalAmt)
        Me.pnlInfo.Controls.Add(Me.txtTotBv)
        Me.pnlInfo.Controls.Add(Me.Label14)
        Me.pnlInfo.Controls.Add(Me.Label13)
        Me.pnlInfo.Controls.Add(Me.txtPayable)
        Me.pnlInfo.Controls.Add(Me.TxtNetPay)
        Me.pnlInfo.Controls.Add(Me.Label30)
        Me.pnlInfo.Controls.Add(Me.TxtCouponDisc)
        Me.pnlInfo.Controls.Add(Me.Label32)
        Me.pnlInfo.Controls.Add(Me.Label37)
        Me.pnlInfo.Controls.Add(Me.TxtTotalPV)
        Me.pnlInfo.Location = New System.Drawing.Point(24, 368)
        Me.pnlInfo.Name = "pnlInfo"
        Me.pnlInfo.Size = New System.Drawing.Size(280, 254)
        Me.pnlInfo.TabIndex = 600
        '
        'TxtEMoney
        '
        Me.TxtEMoney.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtEMoney.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtEMoney.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Number
        Me.TxtEMoney.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Mandatory
        Me.TxtEMoney.Enabled = False
        Me.TxtEMoney.EnterColor = System.Drawing.Color.Empty
        Me.TxtEMoney.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Normal
        Me.TxtEMoney.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtEMoney.LeaveColor = System.Drawing.Color.Empty
        Me.TxtEMoney.Location = New System.Drawing.Point(112, 203)
        Me.TxtEMoney.MyText = Nothing
        Me.TxtEMoney.MyTextBoxColor = System.Drawing.Color.White
        Me.TxtEMoney.Name = "TxtEMoney"
        Me.TxtEMoney.SecurityCode = Nothing
        Me.TxtEMoney.Size = New System.Drawing.Size(136, 22)
        Me.TxtEMoney.TabIndex = 817
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(8, 203)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(84, 13)
        Me.Label33.TabIndex = 816
        Me.Label33.Text = "Veldato Money"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label31.Location = New System.Drawing.Point(0, 139)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(41, 12)
        Me.Label31.TabIndex = 815
        Me.Label31.Text = "Less(-)"
        '
        'TxtProdVoucher
        '
        Me.TxtProdVoucher.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtProdVoucher.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProdVoucher.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Number
        Me.TxtProdVoucher.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Mandatory
        Me.TxtProdVoucher.EnterColor = System.Drawing.Color.Empty
        Me.TxtProdVoucher.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Normal
        Me.TxtProdVoucher.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtProdVoucher.LeaveColor = System.Drawing.Color.Empty
        Me.TxtProdVoucher.Location = New System.Drawing.Point(112, 155)
        Me.TxtProdVoucher.MyText = Nothing
        Me.TxtProdVoucher.MyTextBoxColor = System.Drawing.Color.White
        Me.TxtProdVoucher.Name = "TxtProdVoucher"
        Me.TxtProdVoucher.SecurityCode = Nothing
        Me.TxtProdVoucher.Size = New System.Drawing.Size(136, 22)
        Me.TxtProdVoucher.TabIndex = 813
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 50)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(57, 13)
        Me.Label11.TabIndex = 272
        Me.Label11.Text = "Amount"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(8, 5)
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
        Me.Label16.Location = New System.Drawing.Point(8, 157)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(98, 13)
        Me.Label16.TabIndex = 593
        Me.Label16.Text = "Prod. Voucher"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(8, 74)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(85, 13)
        Me.Label12.TabIndex = 270
        Me.Label12.Text = "Tax Amount"
        '
        'txtTax
        '
        Me.txtTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTax.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Number
        Me.txtTax.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Mandatory
        Me.txtTax.EnterColor = System.Drawing.Color.Empty
        Me.txtTax.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Normal
        Me.txtTax.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtTax.LeaveColor = System.Drawing.Color.Empty
        Me.txtTax.Location = New System.Drawing.Point(112, 74)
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
        Me.txtRndOff.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Number
        Me.txtRndOff.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Mandatory
        Me.txtRndOff.EnterColor = System.Drawing.Color.Empty
        Me.txtRndOff.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Normal
        Me.txtRndOff.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtRndOff.LeaveColor = System.Drawing.Color.Empty
        Me.txtRndOff.Location = New System.Drawing.Point(112, 98)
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
        Me.txtTotalAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Number
        Me.txtTotalAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Mandatory
        Me.txtTotalAmt.EnterColor = System.Drawing.Color.Empty
        Me.txtTotalAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Normal
        Me.txtTotalAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtTotalAmt.LeaveColor = System.Drawing.Color.Empty
        Me.txtTotalAmt.Location = New System.Drawing.Point(112, 50)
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
        Me.txtTotBv.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Number
        Me.txtTotBv.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Mandatory
        Me.txtTotBv.EnterColor = System.Drawing.Color.Empty
        Me.txtTotBv.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Normal
        Me.txtTotBv.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtTotBv.LeaveColor = System.Drawing.Color.Empty
        Me.txtTotBv.Location = New System.Drawing.Point(112, 2)
        Me.txtTotBv.MyText = Nothing
        Me.txtTotBv.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtTotBv.Name = "txtTotBv"
        Me.txtTotBv.SecurityCode = Nothing
        Me.txtTotBv.Size = New System.Drawing.Size(136, 22)
        Me.txtTotBv.TabIndex = 592
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(8, 98)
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
        Me.Label13.Location = New System.Drawing.Point(8, 122)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(94, 13)
        Me.Label13.TabIndex = 269
        Me.Label13.Text = "Total Amount"
        '
        'txtPayable
        '
        Me.txtPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPayable.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Number
        Me.txtPayable.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Mandatory
        Me.txtPayable.EnterColor = System.Drawing.Color.Empty
        Me.txtPayable.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Normal
        Me.txtPayable.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtPayable.LeaveColor = System.Drawing.Color.Empty
        Me.txtPayable.Location = New System.Drawing.Point(112, 122)
        Me.txtPayable.MyText = Nothing
        Me.txtPayable.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtPayable.Name = "txtPayable"
        Me.txtPayable.SecurityCode = Nothing
        Me.txtPayable.Size = New System.Drawing.Size(136, 22)
        Me.txtPayable.TabIndex = 268
        '
        'TxtNetPay
        '
        Me.TxtNetPay.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtNetPay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNetPay.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Number
        Me.TxtNetPay.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Mandatory
        Me.TxtNetPay.Enabled = False
        Me.TxtNetPay.EnterColor = System.Drawing.Color.Empty
        Me.TxtNetPay.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Normal
        Me.TxtNetPay.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtNetPay.LeaveColor = System.Drawing.Color.Empty
        Me.TxtNetPay.Location = New System.Drawing.Point(112, 227)
        Me.TxtNetPay.MyText = Nothing
        Me.TxtNetPay.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtNetPay.Name = "TxtNetPay"
        Me.TxtNetPay.SecurityCode = Nothing
        Me.TxtNetPay.Size = New System.Drawing.Size(136, 22)
        Me.TxtNetPay.TabIndex = 813
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(8, 228)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(85, 13)
        Me.Label30.TabIndex = 814
        Me.Label30.Text = "Net Payable"
        '
        'TxtCouponDisc
        '
        Me.TxtCouponDisc.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtCouponDisc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCouponDisc.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Number
        Me.TxtCouponDisc.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Mandatory
        Me.TxtCouponDisc.EnterColor = System.Drawing.Color.Empty
        Me.TxtCouponDisc.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Normal
        Me.TxtCouponDisc.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtCouponDisc.LeaveColor = System.Drawing.Color.Empty
        Me.TxtCouponDisc.Location = New System.Drawing.Point(112, 179)
        Me.TxtCouponDisc.MyText = Nothing
        Me.TxtCouponDisc.MyTextBoxColor = System.Drawing.Color.White
        Me.TxtCouponDisc.Name = "TxtCouponDisc"
        Me.TxtCouponDisc.SecurityCode = Nothing
        Me.TxtCouponDisc.Size = New System.Drawing.Size(136, 22)
        Me.TxtCouponDisc.TabIndex = 815
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(8, 179)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(94, 13)
        Me.Label32.TabIndex = 814
        Me.Label32.Text = "Coupon Disc. "
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(8, 28)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(68, 13)
        Me.Label37.TabIndex = 827
        Me.Label37.Text = "Total P.V."
        '
        'TxtTotalPV
        '
        Me.TxtTotalPV.BackColor = System.Drawing.Color.White
        Me.TxtTotalPV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTotalPV.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Number
        Me.TxtTotalPV.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Mandatory
        Me.TxtTotalPV.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalPV.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Normal
        Me.TxtTotalPV.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalPV.LeaveColor = System.Drawing.Color.Empty
        Me.TxtTotalPV.Location = New System.Drawing.Point(112, 26)
        Me.TxtTotalPV.MyText = Nothing
        Me.TxtTotalPV.MyTextBoxColor = System.Drawing.Color.White
        Me.TxtTotalPV.Name = "TxtTotalPV"
        Me.TxtTotalPV.SecurityCode = Nothing
        Me.TxtTotalPV.Size = New System.Drawing.Size(136, 22)
        Me.TxtTotalPV.TabIndex = 828
        '
        'txtScard
        '
        Me.txtScard.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtScard.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Number
        Me.txtScard.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Mandatory
        Me.txtScard.EnterColor = System.Drawing.Color.Empty
        Me.txtScard.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Normal
        Me.txtScard.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtScard.LeaveColor = System.Drawing.Color.Empty
        Me.txtScard.Location = New System.Drawing.Point(776, 504)
        Me.txtScard.MyText = Nothing
        Me.txtScard.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtScard.Name = "txtScard"
        Me.txtScard.SecurityCode = Nothing
        Me.txtScard.Size = New System.Drawing.Size(88, 22)
        Me.txtScard.TabIndex = 595
        Me.txtScard.Visible = False
        '
        'TxtPassword
        '
        Me.TxtPassword.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPassword.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Number
        Me.TxtPassword.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Optional
        Me.TxtPassword.EnterColor = System.Drawing.Color.Empty
        Me.TxtPassword.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Normal
        Me.TxtPassword.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtPassword.LeaveColor = System.Drawing.Color.Empty
        Me.TxtPassword.Location = New System.Drawing.Point(451, 59)
        Me.TxtPassword.MyText = Nothing
        Me.TxtPassword.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtPassword.Name = "TxtPassword"
        Me.TxtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtPassword.SecurityCode = Nothing
        Me.TxtPassword.Size = New System.Drawing.Size(176, 22)
        Me.TxtPassword.TabIndex = 3
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(377, 281)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(96, 30)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Avail. Voucher Balance"
        '
        'txtBal
        '
        Me.txtBal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBal.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Number
        Me.txtBal.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Mandatory
        Me.txtBal.EnterColor = System.Drawing.Color.Empty
        Me.txtBal.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Normal
        Me.txtBal.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtBal.LeaveColor = System.Drawing.Color.Empty
        Me.txtBal.Location = New System.Drawing.Point(478, 281)
        Me.txtBal.MyText = Nothing
        Me.txtBal.MyTextBoxColor = System.Drawing.Color.White
        Me.txtBal.Name = "txtBal"
        Me.txtBal.SecurityCode = Nothing
        Me.txtBal.Size = New System.Drawing.Size(100, 22)
        Me.txtBal.TabIndex = 596
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(168, 286)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(96, 13)
        Me.Label18.TabIndex = 597
        Me.Label18.Text = "Enter Amount"
        '
        'txtCrLimit
        '
        Me.txtCrLimit.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtCrLimit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCrLimit.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AmtOnly
        Me.txtCrLimit.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Mandatory
        Me.txtCrLimit.Enabled = False
        Me.txtCrLimit.EnterColor = System.Drawing.Color.Empty
        Me.txtCrLimit.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Normal
        Me.txtCrLimit.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtCrLimit.LeaveColor = System.Drawing.Color.Empty
        Me.txtCrLimit.Location = New System.Drawing.Point(269, 281)
        Me.txtCrLimit.MyText = Nothing
        Me.txtCrLimit.MyTextBoxColor = System.Drawing.Color.White
        Me.txtCrLimit.Name = "txtCrLimit"
        Me.txtCrLimit.SecurityCode = Nothing
        Me.txtCrLimit.Size = New System.Drawing.Size(100, 22)
        Me.txtCrLimit.TabIndex = 20
        '
        'txtTotKitBv
        '
        Me.txtTotKitBv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotKitBv.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Number
        Me.txtTotKitBv.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Mandatory
        Me.txtTotKitBv.EnterColor = System.Drawing.Color.Empty
        Me.txtTotKitBv.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Normal
        Me.txtTotKitBv.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtTotKitBv.LeaveColor = System.Drawing.Color.Empty
        Me.txtTotKitBv.Location = New System.Drawing.Point(688, 504)
        Me.txtTotKitBv.MyText = Nothing
        Me.txtTotKitBv.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtTotKitBv.Name = "txtTotKitBv"
        Me.txtTotKitBv.SecurityCode = Nothing
        Me.txtTotKitBv.Size = New System.Drawing.Size(88, 22)
        Me.txtTotKitBv.TabIndex = 594
        Me.txtTotKitBv.Visible = False
        '
        'TxtRemainVoucherAmt
        '
        Me.TxtRemainVoucherAmt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtRemainVoucherAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRemainVoucherAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Number
        Me.TxtRemainVoucherAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Mandatory
        Me.TxtRemainVoucherAmt.Enabled = False
        Me.TxtRemainVoucherAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtRemainVoucherAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Normal
        Me.TxtRemainVoucherAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtRemainVoucherAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtRemainVoucherAmt.Location = New System.Drawing.Point(584, 281)
        Me.TxtRemainVoucherAmt.MyText = Nothing
        Me.TxtRemainVoucherAmt.MyTextBoxColor = System.Drawing.Color.White
        Me.TxtRemainVoucherAmt.Name = "TxtRemainVoucherAmt"
        Me.TxtRemainVoucherAmt.SecurityCode = Nothing
        Me.TxtRemainVoucherAmt.Size = New System.Drawing.Size(100, 22)
        Me.TxtRemainVoucherAmt.TabIndex = 813
        Me.TxtRemainVoucherAmt.Visible = False
        '
        'lvwBispl
        '
        Me.lvwBispl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwBispl.FullRowSelect = True
        Me.lvwBispl.GridLines = True
        Me.lvwBispl.Location = New System.Drawing.Point(0, 48)
        Me.lvwBispl.Name = "lvwBispl"
        Me.lvwBispl.Size = New System.Drawing.Size(1016, 632)
        Me.lvwBispl.TabIndex = 1
        Me.lvwBispl.UseCompatibleStateImageBehavior = False
        Me.lvwBispl.View = System.Windows.Forms.View.Details
        '
        'FrmMasterBilling
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1020, 680)
        Me.Controls.Add(Me.pnlBorder)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmMasterBilling"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmBill"
        Me.pnlBorder.ResumeLayout(False)
        Me.pnlSearch.ResumeLayout(False)
        Me.pnlSearchControl.ResumeLayout(False)
        Me.pnlSearchControl.PerformLayout()
        Me.pnlControls.ResumeLayout(False)
        Me.pnlControls.PerformLayout()
        Me.PnlProdVoucher.ResumeLayout(False)
        Me.pnlDInfo.ResumeLayout(False)
        Me.pnlDInfo.PerformLayout()
        Me.pnlBalance.ResumeLayout(False)
        Me.pnlBalance.PerformLayout()
        Me.pnlInfo.ResumeLayout(False)
        Me.pnlInfo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
