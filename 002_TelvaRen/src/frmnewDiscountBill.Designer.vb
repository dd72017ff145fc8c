Partial Class frmnewDiscountBill
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmnewDiscountBill))
        Me.pnlBorder = New System.Windows.Forms.Panel
        Me.pnlControls = New System.Windows.Forms.Panel
        Me.TxtNetBV = New NewTexBoxControl.BISPLTextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.LblMaxDiscount = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.cmbProduct = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblBillAmt = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblVValue = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtCnt = New NewTexBoxControl.BISPLTextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.rbWithoutSpecial = New System.Windows.Forms.RadioButton
        Me.rbWithout = New System.Windows.Forms.RadioButton
        Me.rbWith = New System.Windows.Forms.RadioButton
        Me.lblDisc = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.pnlDInfo = New System.Windows.Forms.Panel
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtCashAmt = New NewTexBoxControl.BISPLTextBox
        Me.txtNetPayable = New NewTexBoxControl.BISPLTextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtRemarks = New NewTexBoxControl.BISPLTextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtCName = New NewTexBoxControl.BISPLTextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtCustId = New NewTexBoxControl.BISPLTextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.pnlInfo = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtTax = New NewTexBoxControl.BISPLTextBox
        Me.txtRndOff = New NewTexBoxControl.BISPLTextBox
        Me.txtTotalAmt = New NewTexBoxControl.BISPLTextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtPayable = New NewTexBoxControl.BISPLTextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtCardAmt = New NewTexBoxControl.BISPLTextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtTAmt = New NewTexBoxControl.BISPLTextBox
        Me.txtTotBv = New NewTexBoxControl.BISPLTextBox
        Me.txtTotKitBv = New NewTexBoxControl.BISPLTextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.cmbSave = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.lblBNo = New System.Windows.Forms.Label
        Me.lblPayable = New System.Windows.Forms.Label
        Me.lblAmount = New System.Windows.Forms.Label
        Me.lblPName = New System.Windows.Forms.Label
        Me.lblTo = New System.Windows.Forms.Label
        Me.lblBMsg = New System.Windows.Forms.Label
        Me.txtBillNo = New NewTexBoxControl.BISPLTextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblAvalBal = New System.Windows.Forms.Label
        Me.dtInward = New FlexCell.Grid
        Me.lblHeader = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tm = New System.Windows.Forms.Timer(Me.components)
        Me.tm2 = New System.Windows.Forms.Timer(Me.components)
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.pnlBorder.SuspendLayout()
        Me.pnlControls.SuspendLayout()
        Me.pnlDInfo.SuspendLayout()
        Me.pnlInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBorder
        '
        Me.pnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBorder.Controls.Add(Me.pnlControls)
        Me.pnlBorder.Controls.Add(Me.lblHeader)
        Me.pnlBorder.Location = New System.Drawing.Point(0, 0)
        Me.pnlBorder.Name = "pnlBorder"
        Me.pnlBorder.Size = New System.Drawing.Size(824, 608)
        Me.pnlBorder.TabIndex = 0
        '
        'pnlControls
        '
        Me.pnlControls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlControls.Controls.Add(Me.TxtNetBV)
        Me.pnlControls.Controls.Add(Me.Label22)
        Me.pnlControls.Controls.Add(Me.LblMaxDiscount)
        Me.pnlControls.Controls.Add(Me.Label23)
        Me.pnlControls.Controls.Add(Me.cmbProduct)
        Me.pnlControls.Controls.Add(Me.Label18)
        Me.pnlControls.Controls.Add(Me.lblBillAmt)
        Me.pnlControls.Controls.Add(Me.Label10)
        Me.pnlControls.Controls.Add(Me.lblVValue)
        Me.pnlControls.Controls.Add(Me.Label17)
        Me.pnlControls.Controls.Add(Me.Label9)
        Me.pnlControls.Controls.Add(Me.txtCnt)
        Me.pnlControls.Controls.Add(Me.Label7)
        Me.pnlControls.Controls.Add(Me.rbWithoutSpecial)
        Me.pnlControls.Controls.Add(Me.rbWithout)
        Me.pnlControls.Controls.Add(Me.rbWith)
        Me.pnlControls.Controls.Add(Me.lblDisc)
        Me.pnlControls.Controls.Add(Me.Label5)
        Me.pnlControls.Controls.Add(Me.Label1)
        Me.pnlControls.Controls.Add(Me.pnlDInfo)
        Me.pnlControls.Controls.Add(Me.txtRemarks)
        Me.pnlControls.Controls.Add(Me.Label6)
        Me.pnlControls.Controls.Add(Me.txtCName)
        Me.pnlControls.Controls.Add(Me.Label3)
        Me.pnlControls.Controls.Add(Me.txtCustId)
        Me.pnlControls.Controls.Add(Me.Label2)
        Me.pnlControls.Controls.Add(Me.pnlInfo)
        Me.pnlControls.Controls.Add(Me.txtTotBv)
        Me.pnlControls.Controls.Add(Me.txtTotKitBv)
        Me.pnlControls.Controls.Add(Me.Label15)
        Me.pnlControls.Controls.Add(Me.Label16)
        Me.pnlControls.Controls.Add(Me.cmbSave)
        Me.pnlControls.Controls.Add(Me.cmdExit)
        Me.pnlControls.Controls.Add(Me.lblBNo)
        Me.pnlControls.Controls.Add(Me.lblPayable)
        Me.pnlControls.Controls.Add(Me.lblAmount)
        Me.pnlControls.Controls.Add(Me.lblPName)
        Me.pnlControls.Controls.Add(Me.lblTo)
        Me.pnlControls.Controls.Add(Me.lblBMsg)
        Me.pnlControls.Controls.Add(Me.txtBillNo)
        Me.pnlControls.Controls.Add(Me.Label27)
        Me.pnlControls.Controls.Add(Me.Label8)
        Me.pnlControls.Controls.Add(Me.lblAvalBal)
        Me.pnlControls.Controls.Add(Me.dtInward)
        Me.pnlControls.Location = New System.Drawing.Point(0, 48)
        Me.pnlControls.Name = "pnlControls"
        Me.pnlControls.Size = New System.Drawing.Size(824, 584)
        Me.pnlControls.TabIndex = 1
        '
        'TxtNetBV
        '
        Me.TxtNetBV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNetBV.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numerics
        Me.TxtNetBV.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtNetBV.EnterColor = System.Drawing.Color.Empty
        Me.TxtNetBV.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.TxtNetBV.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtNetBV.LeaveColor = System.Drawing.Color.Empty
        Me.TxtNetBV.Location = New System.Drawing.Point(360, 485)
        Me.TxtNetBV.MyText = Nothing
        Me.TxtNetBV.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtNetBV.Name = "TxtNetBV"
        Me.TxtNetBV.SecurityCode = Nothing
        Me.TxtNetBV.Size = New System.Drawing.Size(136, 22)
        Me.TxtNetBV.TabIndex = 15075
        Me.TxtNetBV.Visible = False
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(289, 489)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(63, 16)
        Me.Label22.TabIndex = 15074
        Me.Label22.Text = "Net  B.V."
        Me.Label22.Visible = False
        '
        'LblMaxDiscount
        '
        Me.LblMaxDiscount.BackColor = System.Drawing.Color.Transparent
        Me.LblMaxDiscount.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMaxDiscount.Location = New System.Drawing.Point(712, 8)
        Me.LblMaxDiscount.Name = "LblMaxDiscount"
        Me.LblMaxDiscount.Size = New System.Drawing.Size(104, 16)
        Me.LblMaxDiscount.TabIndex = 15073
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(600, 8)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(96, 16)
        Me.Label23.TabIndex = 15072
        Me.Label23.Text = "Max Discount"
        '
        'cmbProduct
        '
        Me.cmbProduct.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProduct.Location = New System.Drawing.Point(160, -8)
        Me.cmbProduct.Name = "cmbProduct"
        Me.cmbProduct.Size = New System.Drawing.Size(440, 21)
        Me.cmbProduct.TabIndex = 1
        Me.cmbProduct.Visible = False
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(53, -6)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(96, 16)
        Me.Label18.TabIndex = 15071
        Me.Label18.Text = "Select Product"
        Me.Label18.Visible = False
        '
        'lblBillAmt
        '
        Me.lblBillAmt.BackColor = System.Drawing.Color.Transparent
        Me.lblBillAmt.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBillAmt.Location = New System.Drawing.Point(712, 77)
        Me.lblBillAmt.Name = "lblBillAmt"
        Me.lblBillAmt.Size = New System.Drawing.Size(104, 16)
        Me.lblBillAmt.TabIndex = 2241
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(600, 77)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 16)
        Me.Label10.TabIndex = 2240
        Me.Label10.Text = "Min.Bill Amt"
        '
        'lblVValue
        '
        Me.lblVValue.BackColor = System.Drawing.Color.Transparent
        Me.lblVValue.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVValue.Location = New System.Drawing.Point(712, 53)
        Me.lblVValue.Name = "lblVValue"
        Me.lblVValue.Size = New System.Drawing.Size(104, 16)
        Me.lblVValue.TabIndex = 2239
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(600, 53)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(96, 16)
        Me.Label17.TabIndex = 2238
        Me.Label17.Text = "Voucher Value"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 80)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 13)
        Me.Label9.TabIndex = 2237
        Me.Label9.Text = "(Ex.1,2,3)"
        '
        'txtCnt
        '
        Me.txtCnt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCnt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.txtCnt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.txtCnt.EnterColor = System.Drawing.Color.Empty
        Me.txtCnt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtCnt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtCnt.LeaveColor = System.Drawing.Color.Empty
        Me.txtCnt.Location = New System.Drawing.Point(152, 64)
        Me.txtCnt.MyText = Nothing
        Me.txtCnt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtCnt.Name = "txtCnt"
        Me.txtCnt.SecurityCode = Nothing
        Me.txtCnt.Size = New System.Drawing.Size(184, 22)
        Me.txtCnt.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtCnt, "A")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 64)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(141, 13)
        Me.Label7.TabIndex = 2236
        Me.Label7.Text = "Enter No. of Voucher"
        '
        'rbWithoutSpecial
        '
        Me.rbWithoutSpecial.BackColor = System.Drawing.Color.Transparent
        Me.rbWithoutSpecial.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbWithoutSpecial.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbWithoutSpecial.Location = New System.Drawing.Point(624, 560)
        Me.rbWithoutSpecial.Name = "rbWithoutSpecial"
        Me.rbWithoutSpecial.Size = New System.Drawing.Size(264, 16)
        Me.rbWithoutSpecial.TabIndex = 2232
        Me.rbWithoutSpecial.Text = "Without Noni Special Product Scheme"
        Me.rbWithoutSpecial.UseVisualStyleBackColor = False
        Me.rbWithoutSpecial.Visible = False
        '
        'rbWithout
        '
        Me.rbWithout.BackColor = System.Drawing.Color.Transparent
        Me.rbWithout.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbWithout.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbWithout.Location = New System.Drawing.Point(448, 560)
        Me.rbWithout.Name = "rbWithout"
        Me.rbWithout.Size = New System.Drawing.Size(160, 16)
        Me.rbWithout.TabIndex = 640
        Me.rbWithout.Text = "Without Noni Scheme"
        Me.rbWithout.UseVisualStyleBackColor = False
        Me.rbWithout.Visible = False
        '
        'rbWith
        '
        Me.rbWith.BackColor = System.Drawing.Color.Transparent
        Me.rbWith.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbWith.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbWith.Location = New System.Drawing.Point(296, 560)
        Me.rbWith.Name = "rbWith"
        Me.rbWith.Size = New System.Drawing.Size(144, 16)
        Me.rbWith.TabIndex = 637
        Me.rbWith.Text = "With Noni Scheme"
        Me.rbWith.UseVisualStyleBackColor = False
        Me.rbWith.Visible = False
        '
        'lblDisc
        '
        Me.lblDisc.BackColor = System.Drawing.Color.Transparent
        Me.lblDisc.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisc.Location = New System.Drawing.Point(712, 30)
        Me.lblDisc.Name = "lblDisc"
        Me.lblDisc.Size = New System.Drawing.Size(104, 16)
        Me.lblDisc.TabIndex = 636
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(600, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 16)
        Me.Label5.TabIndex = 635
        Me.Label5.Text = "Total Discount"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(288, 528)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(392, 16)
        Me.Label1.TabIndex = 634
        Me.Label1.Text = "*Billing Only Tripple Growth,Growth and SLDB ID's"
        Me.Label1.Visible = False
        '
        'pnlDInfo
        '
        Me.pnlDInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDInfo.Controls.Add(Me.Label21)
        Me.pnlDInfo.Controls.Add(Me.txtCashAmt)
        Me.pnlDInfo.Controls.Add(Me.txtNetPayable)
        Me.pnlDInfo.Controls.Add(Me.Label20)
        Me.pnlDInfo.Location = New System.Drawing.Point(584, 352)
        Me.pnlDInfo.Name = "pnlDInfo"
        Me.pnlDInfo.Size = New System.Drawing.Size(232, 104)
        Me.pnlDInfo.TabIndex = 633
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(8, 72)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(112, 16)
        Me.Label21.TabIndex = 597
        Me.Label21.Text = "Payable Amount"
        '
        'txtCashAmt
        '
        Me.txtCashAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCashAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numerics
        Me.txtCashAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtCashAmt.EnterColor = System.Drawing.Color.Empty
        Me.txtCashAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtCashAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtCashAmt.LeaveColor = System.Drawing.Color.Empty
        Me.txtCashAmt.Location = New System.Drawing.Point(120, 72)
        Me.txtCashAmt.MyText = Nothing
        Me.txtCashAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtCashAmt.Name = "txtCashAmt"
        Me.txtCashAmt.SecurityCode = Nothing
        Me.txtCashAmt.Size = New System.Drawing.Size(80, 22)
        Me.txtCashAmt.TabIndex = 598
        '
        'txtNetPayable
        '
        Me.txtNetPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNetPayable.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numerics
        Me.txtNetPayable.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtNetPayable.EnterColor = System.Drawing.Color.Empty
        Me.txtNetPayable.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtNetPayable.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtNetPayable.LeaveColor = System.Drawing.Color.Empty
        Me.txtNetPayable.Location = New System.Drawing.Point(120, 8)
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
        Me.Label20.Location = New System.Drawing.Point(8, 8)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(80, 16)
        Me.Label20.TabIndex = 596
        Me.Label20.Text = "Bill Amount"
        '
        'txtRemarks
        '
        Me.txtRemarks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRemarks.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numerics
        Me.txtRemarks.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtRemarks.EnterColor = System.Drawing.Color.Empty
        Me.txtRemarks.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtRemarks.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtRemarks.LeaveColor = System.Drawing.Color.Empty
        Me.txtRemarks.Location = New System.Drawing.Point(416, 64)
        Me.txtRemarks.MyText = Nothing
        Me.txtRemarks.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.SecurityCode = Nothing
        Me.txtRemarks.Size = New System.Drawing.Size(176, 22)
        Me.txtRemarks.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(344, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 16)
        Me.Label6.TabIndex = 628
        Me.Label6.Text = "Remarks"
        '
        'txtCName
        '
        Me.txtCName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCName.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.txtCName.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.txtCName.EnterColor = System.Drawing.Color.Empty
        Me.txtCName.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtCName.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtCName.LeaveColor = System.Drawing.Color.Empty
        Me.txtCName.Location = New System.Drawing.Point(416, 32)
        Me.txtCName.MyText = Nothing
        Me.txtCName.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtCName.Name = "txtCName"
        Me.txtCName.SecurityCode = Nothing
        Me.txtCName.Size = New System.Drawing.Size(176, 22)
        Me.txtCName.TabIndex = 623
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(344, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 16)
        Me.Label3.TabIndex = 622
        Me.Label3.Text = "Name"
        '
        'txtCustId
        '
        Me.txtCustId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustId.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.All
        Me.txtCustId.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.txtCustId.EnterColor = System.Drawing.Color.Empty
        Me.txtCustId.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtCustId.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtCustId.LeaveColor = System.Drawing.Color.Empty
        Me.txtCustId.Location = New System.Drawing.Point(152, 32)
        Me.txtCustId.MyText = Nothing
        Me.txtCustId.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtCustId.Name = "txtCustId"
        Me.txtCustId.SecurityCode = Nothing
        Me.txtCustId.Size = New System.Drawing.Size(184, 22)
        Me.txtCustId.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtCustId, "A")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 13)
        Me.Label2.TabIndex = 620
        Me.Label2.Text = "Enter ID No."
        '
        'pnlInfo
        '
        Me.pnlInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlInfo.Controls.Add(Me.Label11)
        Me.pnlInfo.Controls.Add(Me.Label12)
        Me.pnlInfo.Controls.Add(Me.txtTax)
        Me.pnlInfo.Controls.Add(Me.txtRndOff)
        Me.pnlInfo.Controls.Add(Me.txtTotalAmt)
        Me.pnlInfo.Controls.Add(Me.Label14)
        Me.pnlInfo.Controls.Add(Me.Label13)
        Me.pnlInfo.Controls.Add(Me.txtPayable)
        Me.pnlInfo.Controls.Add(Me.Label19)
        Me.pnlInfo.Controls.Add(Me.txtCardAmt)
        Me.pnlInfo.Controls.Add(Me.Label4)
        Me.pnlInfo.Controls.Add(Me.txtTAmt)
        Me.pnlInfo.Location = New System.Drawing.Point(8, 304)
        Me.pnlInfo.Name = "pnlInfo"
        Me.pnlInfo.Size = New System.Drawing.Size(272, 208)
        Me.pnlInfo.TabIndex = 614
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(81, 13)
        Me.Label11.TabIndex = 272
        Me.Label11.Text = "Bill Amount"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(8, 112)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(85, 13)
        Me.Label12.TabIndex = 270
        Me.Label12.Text = "Tax Amount"
        '
        'txtTax
        '
        Me.txtTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTax.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numerics
        Me.txtTax.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtTax.EnterColor = System.Drawing.Color.Empty
        Me.txtTax.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtTax.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtTax.LeaveColor = System.Drawing.Color.Empty
        Me.txtTax.Location = New System.Drawing.Point(120, 112)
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
        Me.txtRndOff.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numerics
        Me.txtRndOff.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtRndOff.EnterColor = System.Drawing.Color.Empty
        Me.txtRndOff.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtRndOff.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtRndOff.LeaveColor = System.Drawing.Color.Empty
        Me.txtRndOff.Location = New System.Drawing.Point(120, 144)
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
        Me.txtTotalAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numerics
        Me.txtTotalAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtTotalAmt.EnterColor = System.Drawing.Color.Empty
        Me.txtTotalAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtTotalAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtTotalAmt.LeaveColor = System.Drawing.Color.Empty
        Me.txtTotalAmt.Location = New System.Drawing.Point(120, 16)
        Me.txtTotalAmt.MyText = Nothing
        Me.txtTotalAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtTotalAmt.Name = "txtTotalAmt"
        Me.txtTotalAmt.SecurityCode = Nothing
        Me.txtTotalAmt.Size = New System.Drawing.Size(136, 22)
        Me.txtTotalAmt.TabIndex = 273
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(8, 144)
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
        Me.Label13.Location = New System.Drawing.Point(8, 176)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(85, 13)
        Me.Label13.TabIndex = 269
        Me.Label13.Text = "Net Payable"
        '
        'txtPayable
        '
        Me.txtPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPayable.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numerics
        Me.txtPayable.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtPayable.EnterColor = System.Drawing.Color.Empty
        Me.txtPayable.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtPayable.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtPayable.LeaveColor = System.Drawing.Color.Empty
        Me.txtPayable.Location = New System.Drawing.Point(120, 176)
        Me.txtPayable.MyText = Nothing
        Me.txtPayable.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtPayable.Name = "txtPayable"
        Me.txtPayable.SecurityCode = Nothing
        Me.txtPayable.Size = New System.Drawing.Size(136, 22)
        Me.txtPayable.TabIndex = 268
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 48)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(105, 13)
        Me.Label19.TabIndex = 595
        Me.Label19.Text = "Trade Discount"
        '
        'txtCardAmt
        '
        Me.txtCardAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCardAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numerics
        Me.txtCardAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtCardAmt.EnterColor = System.Drawing.Color.Empty
        Me.txtCardAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtCardAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtCardAmt.LeaveColor = System.Drawing.Color.Empty
        Me.txtCardAmt.Location = New System.Drawing.Point(120, 48)
        Me.txtCardAmt.MyText = Nothing
        Me.txtCardAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtCardAmt.Name = "txtCardAmt"
        Me.txtCardAmt.SecurityCode = Nothing
        Me.txtCardAmt.Size = New System.Drawing.Size(80, 22)
        Me.txtCardAmt.TabIndex = 596
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(94, 13)
        Me.Label4.TabIndex = 599
        Me.Label4.Text = "Total Amount"
        '
        'txtTAmt
        '
        Me.txtTAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numerics
        Me.txtTAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtTAmt.EnterColor = System.Drawing.Color.Empty
        Me.txtTAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtTAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtTAmt.LeaveColor = System.Drawing.Color.Empty
        Me.txtTAmt.Location = New System.Drawing.Point(120, 80)
        Me.txtTAmt.MyText = Nothing
        Me.txtTAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtTAmt.Name = "txtTAmt"
        Me.txtTAmt.ReadOnly = True
        Me.txtTAmt.SecurityCode = Nothing
        Me.txtTAmt.Size = New System.Drawing.Size(80, 22)
        Me.txtTAmt.TabIndex = 600
        '
        'txtTotBv
        '
        Me.txtTotBv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotBv.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numerics
        Me.txtTotBv.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtTotBv.EnterColor = System.Drawing.Color.Empty
        Me.txtTotBv.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtTotBv.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtTotBv.LeaveColor = System.Drawing.Color.Empty
        Me.txtTotBv.Location = New System.Drawing.Point(360, 456)
        Me.txtTotBv.MyText = Nothing
        Me.txtTotBv.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtTotBv.Name = "txtTotBv"
        Me.txtTotBv.SecurityCode = Nothing
        Me.txtTotBv.Size = New System.Drawing.Size(136, 22)
        Me.txtTotBv.TabIndex = 592
        Me.txtTotBv.Visible = False
        '
        'txtTotKitBv
        '
        Me.txtTotKitBv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotKitBv.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numerics
        Me.txtTotKitBv.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtTotKitBv.EnterColor = System.Drawing.Color.Empty
        Me.txtTotKitBv.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtTotKitBv.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtTotKitBv.LeaveColor = System.Drawing.Color.Empty
        Me.txtTotKitBv.Location = New System.Drawing.Point(432, 528)
        Me.txtTotKitBv.MyText = Nothing
        Me.txtTotKitBv.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtTotKitBv.Name = "txtTotKitBv"
        Me.txtTotKitBv.SecurityCode = Nothing
        Me.txtTotKitBv.Size = New System.Drawing.Size(136, 22)
        Me.txtTotKitBv.TabIndex = 594
        Me.txtTotKitBv.Visible = False
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(288, 459)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(72, 16)
        Me.Label15.TabIndex = 591
        Me.Label15.Text = "Total B.V."
        Me.Label15.Visible = False
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(328, 528)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 16)
        Me.Label16.TabIndex = 593
        Me.Label16.Text = "Total Kit B.V."
        Me.Label16.Visible = False
        '
        'cmbSave
        '
        Me.cmbSave.BackgroundImage = CType(resources.GetObject("cmbSave.BackgroundImage"), System.Drawing.Image)
        Me.cmbSave.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSave.Location = New System.Drawing.Point(8, 520)
        Me.cmbSave.Name = "cmbSave"
        Me.cmbSave.Size = New System.Drawing.Size(80, 24)
        Me.cmbSave.TabIndex = 632
        Me.cmbSave.Text = "Save"
        '
        'cmdExit
        '
        Me.cmdExit.BackgroundImage = CType(resources.GetObject("cmdExit.BackgroundImage"), System.Drawing.Image)
        Me.cmdExit.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.Location = New System.Drawing.Point(96, 520)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(80, 24)
        Me.cmdExit.TabIndex = 631
        Me.cmdExit.Text = "Exit"
        '
        'lblBNo
        '
        Me.lblBNo.BackColor = System.Drawing.Color.Transparent
        Me.lblBNo.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBNo.Location = New System.Drawing.Point(296, 352)
        Me.lblBNo.Name = "lblBNo"
        Me.lblBNo.Size = New System.Drawing.Size(232, 16)
        Me.lblBNo.TabIndex = 2227
        Me.lblBNo.Text = "Label22"
        Me.lblBNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblBNo.Visible = False
        '
        'lblPayable
        '
        Me.lblPayable.BackColor = System.Drawing.Color.Transparent
        Me.lblPayable.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayable.Location = New System.Drawing.Point(384, 416)
        Me.lblPayable.Name = "lblPayable"
        Me.lblPayable.Size = New System.Drawing.Size(120, 16)
        Me.lblPayable.TabIndex = 2231
        Me.lblPayable.Text = "Last Bill No."
        Me.lblPayable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblPayable.Visible = False
        '
        'lblAmount
        '
        Me.lblAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblAmount.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmount.Location = New System.Drawing.Point(300, 416)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(69, 16)
        Me.lblAmount.TabIndex = 2230
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Visible = False
        '
        'lblPName
        '
        Me.lblPName.BackColor = System.Drawing.Color.Transparent
        Me.lblPName.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPName.Location = New System.Drawing.Point(384, 384)
        Me.lblPName.Name = "lblPName"
        Me.lblPName.Size = New System.Drawing.Size(208, 24)
        Me.lblPName.TabIndex = 2229
        Me.lblPName.Text = "Last Bill No."
        Me.lblPName.Visible = False
        '
        'lblTo
        '
        Me.lblTo.BackColor = System.Drawing.Color.Transparent
        Me.lblTo.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTo.Location = New System.Drawing.Point(304, 384)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(24, 16)
        Me.lblTo.TabIndex = 2228
        Me.lblTo.Text = "To"
        Me.lblTo.Visible = False
        '
        'lblBMsg
        '
        Me.lblBMsg.BackColor = System.Drawing.Color.Transparent
        Me.lblBMsg.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBMsg.Location = New System.Drawing.Point(352, 312)
        Me.lblBMsg.Name = "lblBMsg"
        Me.lblBMsg.Size = New System.Drawing.Size(136, 24)
        Me.lblBMsg.TabIndex = 2226
        Me.lblBMsg.Text = "Last Bill No."
        Me.lblBMsg.Visible = False
        '
        'txtBillNo
        '
        Me.txtBillNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBillNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numerics
        Me.txtBillNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.txtBillNo.Enabled = False
        Me.txtBillNo.EnterColor = System.Drawing.Color.Empty
        Me.txtBillNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtBillNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtBillNo.LeaveColor = System.Drawing.Color.Empty
        Me.txtBillNo.Location = New System.Drawing.Point(664, 456)
        Me.txtBillNo.MyText = Nothing
        Me.txtBillNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtBillNo.Name = "txtBillNo"
        Me.txtBillNo.SecurityCode = Nothing
        Me.txtBillNo.Size = New System.Drawing.Size(104, 22)
        Me.txtBillNo.TabIndex = 15070
        Me.txtBillNo.Visible = False
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(600, 456)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(56, 16)
        Me.Label27.TabIndex = 15069
        Me.Label27.Text = "Bill No."
        Me.Label27.Visible = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(601, 101)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 16)
        Me.Label8.TabIndex = 2233
        Me.Label8.Text = "Aval.Discount"
        Me.Label8.Visible = False
        '
        'lblAvalBal
        '
        Me.lblAvalBal.BackColor = System.Drawing.Color.Transparent
        Me.lblAvalBal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAvalBal.Location = New System.Drawing.Point(712, 101)
        Me.lblAvalBal.Name = "lblAvalBal"
        Me.lblAvalBal.Size = New System.Drawing.Size(104, 16)
        Me.lblAvalBal.TabIndex = 2234
        Me.lblAvalBal.Visible = False
        '
        'dtInward
        '
        Me.dtInward.BorderStyle = FlexCell.Grid.BorderStyleEnum.FixedSingle
        Me.dtInward.CheckedImage = CType(resources.GetObject("dtInward.CheckedImage"), System.Drawing.Bitmap)
        Me.dtInward.Cols = 10
        Me.dtInward.DefaultFont = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtInward.DisplayRowNumber = True
        Me.dtInward.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtInward.Location = New System.Drawing.Point(8, 120)
        Me.dtInward.Name = "dtInward"
        Me.dtInward.NullText = "0"
        Me.dtInward.Rows = 2
        Me.dtInward.Size = New System.Drawing.Size(808, 176)
        Me.dtInward.TabIndex = 5
        Me.dtInward.UncheckedImage = CType(resources.GetObject("dtInward.UncheckedImage"), System.Drawing.Bitmap)
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.CornflowerBlue
        Me.lblHeader.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.White
        Me.lblHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(824, 48)
        Me.lblHeader.TabIndex = 0
        Me.lblHeader.Text = "Coupon Discount Bill"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tm
        '
        Me.tm.Enabled = True
        '
        'tm2
        '
        Me.tm2.Enabled = True
        '
        'tm1
        '
        Me.tm1.Enabled = True
        '
        'frmnewDiscountBill
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(824, 608)
        Me.Controls.Add(Me.pnlBorder)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmnewDiscountBill"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmDiscountBill"
        Me.pnlBorder.ResumeLayout(False)
        Me.pnlControls.ResumeLayout(False)
        Me.pnlControls.PerformLayout()
        Me.pnlDInfo.ResumeLayout(False)
        Me.pnlDInfo.PerformLayout()
        Me.pnlInfo.ResumeLayout(False)
        Me.pnlInfo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
