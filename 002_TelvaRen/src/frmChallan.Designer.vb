<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChallan
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    Friend WithEvents pnlBorder As System.Windows.Forms.Panel
    Friend WithEvents pnlControls As System.Windows.Forms.Panel
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents txtRefNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpBillDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtInward As FlexCell.Grid
    Friend WithEvents txtPartyCode As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtReturnTo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtTotalAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtTax As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtPayable As NewTexBoxControl.BISPLTextBox
    Friend WithEvents pnlAmount As System.Windows.Forms.Panel
    Friend WithEvents pnlButton As System.Windows.Forms.Panel
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmbSave As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtRndOff As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbParty As System.Windows.Forms.ComboBox
    Friend WithEvents txtSCode As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbCategory As System.Windows.Forms.ComboBox
    Friend WithEvents txtName As NewTexBoxControl.BISPLTextBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChallan))
        Me.pnlBorder = New System.Windows.Forms.Panel
        Me.pnlControls = New System.Windows.Forms.Panel
        Me.txtName = New NewTexBoxControl.BISPLTextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmbCategory = New System.Windows.Forms.ComboBox
        Me.txtSCode = New NewTexBoxControl.BISPLTextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbParty = New System.Windows.Forms.ComboBox
        Me.pnlButton = New System.Windows.Forms.Panel
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmbSave = New System.Windows.Forms.Button
        Me.pnlAmount = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtRndOff = New NewTexBoxControl.BISPLTextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtTotalAmt = New NewTexBoxControl.BISPLTextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtPayable = New NewTexBoxControl.BISPLTextBox
        Me.dtInward = New FlexCell.Grid
        Me.txtRefNo = New NewTexBoxControl.BISPLTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpBillDate = New System.Windows.Forms.DateTimePicker
        Me.txtPartyCode = New NewTexBoxControl.BISPLTextBox
        Me.txtReturnTo = New NewTexBoxControl.BISPLTextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtTax = New NewTexBoxControl.BISPLTextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblHeader = New System.Windows.Forms.Label
        Me.pnlBorder.SuspendLayout()
        Me.pnlControls.SuspendLayout()
        Me.pnlButton.SuspendLayout()
        Me.pnlAmount.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBorder
        '
        Me.pnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBorder.Controls.Add(Me.pnlControls)
        Me.pnlBorder.Controls.Add(Me.lblHeader)
        Me.pnlBorder.Location = New System.Drawing.Point(0, 0)
        Me.pnlBorder.Name = "pnlBorder"
        Me.pnlBorder.Size = New System.Drawing.Size(792, 504)
        Me.pnlBorder.TabIndex = 0
        '
        'pnlControls
        '
        Me.pnlControls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlControls.Controls.Add(Me.txtName)
        Me.pnlControls.Controls.Add(Me.Label8)
        Me.pnlControls.Controls.Add(Me.cmbCategory)
        Me.pnlControls.Controls.Add(Me.txtSCode)
        Me.pnlControls.Controls.Add(Me.Label7)
        Me.pnlControls.Controls.Add(Me.Label3)
        Me.pnlControls.Controls.Add(Me.cmbParty)
        Me.pnlControls.Controls.Add(Me.pnlButton)
        Me.pnlControls.Controls.Add(Me.pnlAmount)
        Me.pnlControls.Controls.Add(Me.dtInward)
        Me.pnlControls.Controls.Add(Me.txtRefNo)
        Me.pnlControls.Controls.Add(Me.Label1)
        Me.pnlControls.Controls.Add(Me.dtpBillDate)
        Me.pnlControls.Controls.Add(Me.txtPartyCode)
        Me.pnlControls.Controls.Add(Me.txtReturnTo)
        Me.pnlControls.Controls.Add(Me.Label5)
        Me.pnlControls.Controls.Add(Me.Label4)
        Me.pnlControls.Controls.Add(Me.Label6)
        Me.pnlControls.Controls.Add(Me.txtTax)
        Me.pnlControls.Controls.Add(Me.Label12)
        Me.pnlControls.Location = New System.Drawing.Point(0, 48)
        Me.pnlControls.Name = "pnlControls"
        Me.pnlControls.Size = New System.Drawing.Size(792, 480)
        Me.pnlControls.TabIndex = 1
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtName.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AllCharWithNumeric
        Me.txtName.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtName.Enabled = False
        Me.txtName.EnterColor = System.Drawing.Color.Empty
        Me.txtName.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtName.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtName.LeaveColor = System.Drawing.Color.Empty
        Me.txtName.Location = New System.Drawing.Point(344, 48)
        Me.txtName.MyText = Nothing
        Me.txtName.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtName.Name = "txtName"
        Me.txtName.SecurityCode = Nothing
        Me.txtName.Size = New System.Drawing.Size(184, 22)
        Me.txtName.TabIndex = 1003
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(540, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 13)
        Me.Label8.TabIndex = 1002
        Me.Label8.Text = "Select Category"
        Me.Label8.Visible = False
        '
        'cmbCategory
        '
        Me.cmbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategory.Location = New System.Drawing.Point(648, 16)
        Me.cmbCategory.Name = "cmbCategory"
        Me.cmbCategory.Size = New System.Drawing.Size(128, 21)
        Me.cmbCategory.TabIndex = 2000
        Me.cmbCategory.Visible = False
        '
        'txtSCode
        '
        Me.txtSCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtSCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AllNumeric
        Me.txtSCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtSCode.EnterColor = System.Drawing.Color.Empty
        Me.txtSCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtSCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtSCode.LeaveColor = System.Drawing.Color.Empty
        Me.txtSCode.Location = New System.Drawing.Point(120, 48)
        Me.txtSCode.MyText = Nothing
        Me.txtSCode.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtSCode.Name = "txtSCode"
        Me.txtSCode.SecurityCode = Nothing
        Me.txtSCode.Size = New System.Drawing.Size(144, 22)
        Me.txtSCode.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(280, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 16)
        Me.Label7.TabIndex = 617
        Me.Label7.Text = "Name"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 16)
        Me.Label3.TabIndex = 616
        Me.Label3.Text = "Enter ID No."
        '
        'cmbParty
        '
        Me.cmbParty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbParty.Location = New System.Drawing.Point(352, 296)
        Me.cmbParty.Name = "cmbParty"
        Me.cmbParty.Size = New System.Drawing.Size(336, 21)
        Me.cmbParty.TabIndex = 3
        Me.cmbParty.Visible = False
        '
        'pnlButton
        '
        Me.pnlButton.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlButton.Controls.Add(Me.cmdExit)
        Me.pnlButton.Controls.Add(Me.cmbSave)
        Me.pnlButton.Location = New System.Drawing.Point(16, 400)
        Me.pnlButton.Name = "pnlButton"
        Me.pnlButton.Size = New System.Drawing.Size(184, 40)
        Me.pnlButton.TabIndex = 614
        '
        'cmdExit
        '
        Me.cmdExit.BackgroundImage = CType(resources.GetObject("cmdExit.BackgroundImage"), System.Drawing.Image)
        Me.cmdExit.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.Location = New System.Drawing.Point(96, 8)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(80, 24)
        Me.cmdExit.TabIndex = 593
        Me.cmdExit.Text = "Exit"
        '
        'cmbSave
        '
        Me.cmbSave.BackgroundImage = CType(resources.GetObject("cmbSave.BackgroundImage"), System.Drawing.Image)
        Me.cmbSave.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSave.Location = New System.Drawing.Point(8, 8)
        Me.cmbSave.Name = "cmbSave"
        Me.cmbSave.Size = New System.Drawing.Size(80, 24)
        Me.cmbSave.TabIndex = 592
        Me.cmbSave.Text = "Save"
        '
        'pnlAmount
        '
        Me.pnlAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlAmount.Controls.Add(Me.Label2)
        Me.pnlAmount.Controls.Add(Me.txtRndOff)
        Me.pnlAmount.Controls.Add(Me.Label11)
        Me.pnlAmount.Controls.Add(Me.txtTotalAmt)
        Me.pnlAmount.Controls.Add(Me.Label13)
        Me.pnlAmount.Controls.Add(Me.txtPayable)
        Me.pnlAmount.Location = New System.Drawing.Point(16, 288)
        Me.pnlAmount.Name = "pnlAmount"
        Me.pnlAmount.Size = New System.Drawing.Size(288, 104)
        Me.pnlAmount.TabIndex = 613
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 280
        Me.Label2.Text = "Rnd. Off"
        '
        'txtRndOff
        '
        Me.txtRndOff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRndOff.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AllDecimal
        Me.txtRndOff.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtRndOff.EnterColor = System.Drawing.Color.Empty
        Me.txtRndOff.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtRndOff.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtRndOff.LeaveColor = System.Drawing.Color.Empty
        Me.txtRndOff.Location = New System.Drawing.Point(144, 40)
        Me.txtRndOff.MyText = Nothing
        Me.txtRndOff.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtRndOff.Name = "txtRndOff"
        Me.txtRndOff.SecurityCode = Nothing
        Me.txtRndOff.Size = New System.Drawing.Size(80, 22)
        Me.txtRndOff.TabIndex = 281
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(94, 13)
        Me.Label11.TabIndex = 278
        Me.Label11.Text = "Total Amount"
        '
        'txtTotalAmt
        '
        Me.txtTotalAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AllDecimal
        Me.txtTotalAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtTotalAmt.EnterColor = System.Drawing.Color.Empty
        Me.txtTotalAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtTotalAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtTotalAmt.LeaveColor = System.Drawing.Color.Empty
        Me.txtTotalAmt.Location = New System.Drawing.Point(144, 8)
        Me.txtTotalAmt.MyText = Nothing
        Me.txtTotalAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtTotalAmt.Name = "txtTotalAmt"
        Me.txtTotalAmt.SecurityCode = Nothing
        Me.txtTotalAmt.Size = New System.Drawing.Size(136, 22)
        Me.txtTotalAmt.TabIndex = 279
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(8, 72)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(85, 13)
        Me.Label13.TabIndex = 275
        Me.Label13.Text = "Net Payable"
        '
        'txtPayable
        '
        Me.txtPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPayable.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AllDecimal
        Me.txtPayable.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtPayable.EnterColor = System.Drawing.Color.Empty
        Me.txtPayable.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtPayable.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtPayable.LeaveColor = System.Drawing.Color.Empty
        Me.txtPayable.Location = New System.Drawing.Point(144, 72)
        Me.txtPayable.MyText = Nothing
        Me.txtPayable.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtPayable.Name = "txtPayable"
        Me.txtPayable.SecurityCode = Nothing
        Me.txtPayable.Size = New System.Drawing.Size(136, 22)
        Me.txtPayable.TabIndex = 274
        '
        'dtInward
        '
        Me.dtInward.BorderStyle = FlexCell.Grid.BorderStyleEnum.FixedSingle
        Me.dtInward.CheckedImage = CType(resources.GetObject("dtInward.CheckedImage"), System.Drawing.Bitmap)
        Me.dtInward.Cols = 13
        Me.dtInward.DefaultFont = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtInward.DisplayRowNumber = True
        Me.dtInward.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtInward.Location = New System.Drawing.Point(16, 88)
        Me.dtInward.Name = "dtInward"
        Me.dtInward.NullText = "0"
        Me.dtInward.Rows = 2
        Me.dtInward.Size = New System.Drawing.Size(760, 192)
        Me.dtInward.TabIndex = 4
        Me.dtInward.UncheckedImage = CType(resources.GetObject("dtInward.UncheckedImage"), System.Drawing.Bitmap)
        '
        'txtRefNo
        '
        Me.txtRefNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRefNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AllCharWithNumeric
        Me.txtRefNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtRefNo.EnterColor = System.Drawing.Color.Empty
        Me.txtRefNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtRefNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtRefNo.LeaveColor = System.Drawing.Color.Empty
        Me.txtRefNo.Location = New System.Drawing.Point(344, 16)
        Me.txtRefNo.MyText = Nothing
        Me.txtRefNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtRefNo.Name = "txtRefNo"
        Me.txtRefNo.SecurityCode = Nothing
        Me.txtRefNo.Size = New System.Drawing.Size(184, 22)
        Me.txtRefNo.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(280, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 16)
        Me.Label1.TabIndex = 611
        Me.Label1.Text = "Ref. No."
        '
        'dtpBillDate
        '
        Me.dtpBillDate.CalendarFont = New System.Drawing.Font("Monotype Corsiva", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpBillDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpBillDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpBillDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBillDate.Location = New System.Drawing.Point(120, 16)
        Me.dtpBillDate.Name = "dtpBillDate"
        Me.dtpBillDate.Size = New System.Drawing.Size(144, 21)
        Me.dtpBillDate.TabIndex = 0
        Me.dtpBillDate.Value = New Date(2010, 1, 27, 0, 0, 0, 0)
        '
        'txtPartyCode
        '
        Me.txtPartyCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPartyCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AllCharWithDot
        Me.txtPartyCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtPartyCode.EnterColor = System.Drawing.Color.Empty
        Me.txtPartyCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtPartyCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtPartyCode.LeaveColor = System.Drawing.Color.Empty
        Me.txtPartyCode.Location = New System.Drawing.Point(440, 336)
        Me.txtPartyCode.MyText = Nothing
        Me.txtPartyCode.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtPartyCode.Name = "txtPartyCode"
        Me.txtPartyCode.SecurityCode = Nothing
        Me.txtPartyCode.Size = New System.Drawing.Size(184, 22)
        Me.txtPartyCode.TabIndex = 606
        '
        'txtReturnTo
        '
        Me.txtReturnTo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtReturnTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReturnTo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AllDecimal
        Me.txtReturnTo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtReturnTo.EnterColor = System.Drawing.Color.Empty
        Me.txtReturnTo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtReturnTo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtReturnTo.LeaveColor = System.Drawing.Color.Empty
        Me.txtReturnTo.Location = New System.Drawing.Point(712, 336)
        Me.txtReturnTo.MyText = Nothing
        Me.txtReturnTo.MyTextBoxColor = System.Drawing.Color.White
        Me.txtReturnTo.Name = "txtReturnTo"
        Me.txtReturnTo.SecurityCode = Nothing
        Me.txtReturnTo.Size = New System.Drawing.Size(184, 22)
        Me.txtReturnTo.TabIndex = 610
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(632, 336)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 16)
        Me.Label5.TabIndex = 609
        Me.Label5.Text = "Return To"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(336, 336)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 16)
        Me.Label4.TabIndex = 607
        Me.Label4.Text = "Return By"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(16, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 16)
        Me.Label6.TabIndex = 608
        Me.Label6.Text = "Challan Date"
        '
        'txtTax
        '
        Me.txtTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTax.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AllDecimal
        Me.txtTax.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtTax.EnterColor = System.Drawing.Color.Empty
        Me.txtTax.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtTax.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtTax.LeaveColor = System.Drawing.Color.Empty
        Me.txtTax.Location = New System.Drawing.Point(560, 408)
        Me.txtTax.MyText = Nothing
        Me.txtTax.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtTax.Name = "txtTax"
        Me.txtTax.SecurityCode = Nothing
        Me.txtTax.Size = New System.Drawing.Size(80, 22)
        Me.txtTax.TabIndex = 277
        Me.txtTax.Visible = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(424, 408)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 16)
        Me.Label12.TabIndex = 276
        Me.Label12.Text = "Total Tax Amount"
        Me.Label12.Visible = False
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.CornflowerBlue
        Me.lblHeader.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.White
        Me.lblHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(792, 48)
        Me.lblHeader.TabIndex = 0
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmChallan
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(792, 504)
        Me.Controls.Add(Me.pnlBorder)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmChallan"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sales Return.."
        Me.pnlBorder.ResumeLayout(False)
        Me.pnlControls.ResumeLayout(False)
        Me.pnlControls.PerformLayout()
        Me.pnlButton.ResumeLayout(False)
        Me.pnlAmount.ResumeLayout(False)
        Me.pnlAmount.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
