Partial Class frmOrder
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents pnlBorder As System.Windows.Forms.Panel
    Friend WithEvents pnlControls As System.Windows.Forms.Panel
    Friend WithEvents dtpBillDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbBank As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtChAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtChNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtpChDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtInward As FlexCell.Grid
    Friend WithEvents txtRefNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtOrderBy As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtOrderTo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtPayable As NewTexBoxControl.BISPLTextBox
    Friend WithEvents cmbSave As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pnlAmount As System.Windows.Forms.Panel
    Friend WithEvents txtOrdAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtTaxAmt As NewTexBoxControl.BISPLTextBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOrder))
        Me.pnlBorder = New System.Windows.Forms.Panel()
        Me.pnlControls = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtTaxAmt = New NewTexBoxControl.BISPLTextBox()
        Me.cmbSave = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.dtInward = New FlexCell.Grid()
        Me.txtRefNo = New NewTexBoxControl.BISPLTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpBillDate = New System.Windows.Forms.DateTimePicker()
        Me.txtOrderBy = New NewTexBoxControl.BISPLTextBox()
        Me.cmbBank = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtChAmt = New NewTexBoxControl.BISPLTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtChNo = New NewTexBoxControl.BISPLTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtOrderTo = New NewTexBoxControl.BISPLTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dtpChDate = New System.Windows.Forms.DateTimePicker()
        Me.pnlAmount = New System.Windows.Forms.Panel()
        Me.txtPayable = New NewTexBoxControl.BISPLTextBox()
        Me.txtOrdAmt = New NewTexBoxControl.BISPLTextBox()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.pnlBorder.SuspendLayout()
        Me.pnlControls.SuspendLayout()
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
        Me.pnlBorder.Size = New System.Drawing.Size(704, 544)
        Me.pnlBorder.TabIndex = 0
        '
        'pnlControls
        '
        Me.pnlControls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlControls.Controls.Add(Me.Label3)
        Me.pnlControls.Controls.Add(Me.Label2)
        Me.pnlControls.Controls.Add(Me.Label13)
        Me.pnlControls.Controls.Add(Me.txtTaxAmt)
        Me.pnlControls.Controls.Add(Me.cmbSave)
        Me.pnlControls.Controls.Add(Me.cmdExit)
        Me.pnlControls.Controls.Add(Me.dtInward)
        Me.pnlControls.Controls.Add(Me.txtRefNo)
        Me.pnlControls.Controls.Add(Me.Label1)
        Me.pnlControls.Controls.Add(Me.dtpBillDate)
        Me.pnlControls.Controls.Add(Me.txtOrderBy)
        Me.pnlControls.Controls.Add(Me.cmbBank)
        Me.pnlControls.Controls.Add(Me.Label10)
        Me.pnlControls.Controls.Add(Me.txtChAmt)
        Me.pnlControls.Controls.Add(Me.Label9)
        Me.pnlControls.Controls.Add(Me.Label8)
        Me.pnlControls.Controls.Add(Me.txtChNo)
        Me.pnlControls.Controls.Add(Me.Label7)
        Me.pnlControls.Controls.Add(Me.txtOrderTo)
        Me.pnlControls.Controls.Add(Me.Label5)
        Me.pnlControls.Controls.Add(Me.Label4)
        Me.pnlControls.Controls.Add(Me.Label6)
        Me.pnlControls.Controls.Add(Me.dtpChDate)
        Me.pnlControls.Controls.Add(Me.pnlAmount)
        Me.pnlControls.Location = New System.Drawing.Point(0, 40)
        Me.pnlControls.Name = "pnlControls"
        Me.pnlControls.Size = New System.Drawing.Size(704, 504)
        Me.pnlControls.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(40, 432)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(124, 13)
        Me.Label3.TabIndex = 610
        Me.Label3.Text = "Net Order Amount"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(40, 400)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 13)
        Me.Label2.TabIndex = 608
        Me.Label2.Text = "Tax Amount"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(40, 368)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(135, 13)
        Me.Label13.TabIndex = 606
        Me.Label13.Text = "Total Order Amount"
        '
        'txtTaxAmt
        '
        Me.txtTaxAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Data
        Me.txtTaxAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtTaxAmt.EnterColor = System.Drawing.Color.Empty
        Me.txtTaxAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtTaxAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtTaxAmt.LeaveColor = System.Drawing.Color.Empty
        Me.txtTaxAmt.Location = New System.Drawing.Point(192, 400)
        Me.txtTaxAmt.MyText = Nothing
        Me.txtTaxAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtTaxAmt.Name = "txtTaxAmt"
        Me.txtTaxAmt.SecurityCode = Nothing
        Me.txtTaxAmt.Size = New System.Drawing.Size(80, 22)
        Me.txtTaxAmt.TabIndex = 607
        '
        'cmbSave
        '
        Me.cmbSave.BackgroundImage = CType(resources.GetObject("cmbSave.BackgroundImage"), System.Drawing.Image)
        Me.cmbSave.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSave.Location = New System.Drawing.Point(24, 472)
        Me.cmbSave.Name = "cmbSave"
        Me.cmbSave.Size = New System.Drawing.Size(80, 24)
        Me.cmbSave.TabIndex = 6
        Me.cmbSave.Text = "Save"
        '
        'cmdExit
        '
        Me.cmdExit.BackgroundImage = CType(resources.GetObject("cmdExit.BackgroundImage"), System.Drawing.Image)
        Me.cmdExit.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.Location = New System.Drawing.Point(112, 472)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(80, 24)
        Me.cmdExit.TabIndex = 7
        Me.cmdExit.Text = "Exit"
        '
        'dtInward
        '
        Me.dtInward.BorderStyle = CType(1, FlexCell.Grid.BorderStyleEnum)
        Me.dtInward.CheckedImage = CType(resources.GetObject("dtInward.CheckedImage"), System.Drawing.Bitmap)
        Me.dtInward.Cols = 10
        Me.dtInward.DefaultFont = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtInward.DisplayRowNumber = True
        Me.dtInward.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtInward.Location = New System.Drawing.Point(24, 152)
        Me.dtInward.Name = "dtInward"
        Me.dtInward.NullText = "0"
        Me.dtInward.Rows = 2
        Me.dtInward.Size = New System.Drawing.Size(632, 192)
        Me.dtInward.TabIndex = 5
        Me.dtInward.UncheckedImage = CType(resources.GetObject("dtInward.UncheckedImage"), System.Drawing.Bitmap)
        '
        'txtRefNo
        '
        Me.txtRefNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRefNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.None
        Me.txtRefNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtRefNo.EnterColor = System.Drawing.Color.Empty
        Me.txtRefNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtRefNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtRefNo.LeaveColor = System.Drawing.Color.Empty
        Me.txtRefNo.Location = New System.Drawing.Point(448, 16)
        Me.txtRefNo.MyText = Nothing
        Me.txtRefNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtRefNo.Name = "txtRefNo"
        Me.txtRefNo.SecurityCode = Nothing
        Me.txtRefNo.Size = New System.Drawing.Size(184, 22)
        Me.txtRefNo.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(352, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 16)
        Me.Label1.TabIndex = 603
        Me.Label1.Text = "Ref. No."
        '
        'dtpBillDate
        '
        Me.dtpBillDate.CalendarFont = New System.Drawing.Font("Monotype Corsiva", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpBillDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpBillDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpBillDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBillDate.Location = New System.Drawing.Point(152, 16)
        Me.dtpBillDate.Name = "dtpBillDate"
        Me.dtpBillDate.Size = New System.Drawing.Size(136, 21)
        Me.dtpBillDate.TabIndex = 0
        Me.dtpBillDate.Value = New Date(2008, 4, 8, 0, 0, 0, 0)
        '
        'txtOrderBy
        '
        Me.txtOrderBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderBy.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Alphabets
        Me.txtOrderBy.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtOrderBy.EnterColor = System.Drawing.Color.Empty
        Me.txtOrderBy.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtOrderBy.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtOrderBy.LeaveColor = System.Drawing.Color.Empty
        Me.txtOrderBy.Location = New System.Drawing.Point(152, 48)
        Me.txtOrderBy.MyText = Nothing
        Me.txtOrderBy.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtOrderBy.Name = "txtOrderBy"
        Me.txtOrderBy.SecurityCode = Nothing
        Me.txtOrderBy.Size = New System.Drawing.Size(184, 22)
        Me.txtOrderBy.TabIndex = 255
        '
        'cmbBank
        '
        Me.cmbBank.Location = New System.Drawing.Point(448, 112)
        Me.cmbBank.Name = "cmbBank"
        Me.cmbBank.Size = New System.Drawing.Size(184, 21)
        Me.cmbBank.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(352, 112)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 16)
        Me.Label10.TabIndex = 600
        Me.Label10.Text = "Bank Name"
        '
        'txtChAmt
        '
        Me.txtChAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtChAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.txtChAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.txtChAmt.EnterColor = System.Drawing.Color.Empty
        Me.txtChAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtChAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtChAmt.LeaveColor = System.Drawing.Color.Empty
        Me.txtChAmt.Location = New System.Drawing.Point(152, 112)
        Me.txtChAmt.MyText = Nothing
        Me.txtChAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtChAmt.Name = "txtChAmt"
        Me.txtChAmt.SecurityCode = Nothing
        Me.txtChAmt.Size = New System.Drawing.Size(184, 22)
        Me.txtChAmt.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(24, 112)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(107, 13)
        Me.Label9.TabIndex = 599
        Me.Label9.Text = " Ch/DD Amount"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(344, 80)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 16)
        Me.Label8.TabIndex = 598
        Me.Label8.Text = " Ch/DD Date"
        '
        'txtChNo
        '
        Me.txtChNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtChNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Numeric
        Me.txtChNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Yes
        Me.txtChNo.EnterColor = System.Drawing.Color.Empty
        Me.txtChNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtChNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtChNo.LeaveColor = System.Drawing.Color.Empty
        Me.txtChNo.Location = New System.Drawing.Point(152, 80)
        Me.txtChNo.MyText = Nothing
        Me.txtChNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtChNo.Name = "txtChNo"
        Me.txtChNo.SecurityCode = Nothing
        Me.txtChNo.Size = New System.Drawing.Size(184, 22)
        Me.txtChNo.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(24, 80)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(79, 13)
        Me.Label7.TabIndex = 597
        Me.Label7.Text = " Ch/DD NO."
        '
        'txtOrderTo
        '
        Me.txtOrderTo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtOrderTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderTo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Data
        Me.txtOrderTo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtOrderTo.EnterColor = System.Drawing.Color.Empty
        Me.txtOrderTo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtOrderTo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtOrderTo.LeaveColor = System.Drawing.Color.Empty
        Me.txtOrderTo.Location = New System.Drawing.Point(448, 48)
        Me.txtOrderTo.MyText = Nothing
        Me.txtOrderTo.MyTextBoxColor = System.Drawing.Color.White
        Me.txtOrderTo.Name = "txtOrderTo"
        Me.txtOrderTo.SecurityCode = Nothing
        Me.txtOrderTo.Size = New System.Drawing.Size(176, 22)
        Me.txtOrderTo.TabIndex = 601
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(352, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 13)
        Me.Label5.TabIndex = 596
        Me.Label5.Text = "Order To"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(32, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 13)
        Me.Label4.TabIndex = 592
        Me.Label4.Text = "Order By"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(32, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 13)
        Me.Label6.TabIndex = 593
        Me.Label6.Text = "Order Date"
        '
        'dtpChDate
        '
        Me.dtpChDate.CalendarFont = New System.Drawing.Font("Monotype Corsiva", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpChDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpChDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpChDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpChDate.Location = New System.Drawing.Point(448, 80)
        Me.dtpChDate.Name = "dtpChDate"
        Me.dtpChDate.Size = New System.Drawing.Size(136, 21)
        Me.dtpChDate.TabIndex = 2
        Me.dtpChDate.Value = New Date(2008, 4, 8, 0, 0, 0, 0)
        '
        'pnlAmount
        '
        Me.pnlAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlAmount.Controls.Add(Me.txtPayable)
        Me.pnlAmount.Controls.Add(Me.txtOrdAmt)
        Me.pnlAmount.Location = New System.Drawing.Point(24, 352)
        Me.pnlAmount.Name = "pnlAmount"
        Me.pnlAmount.Size = New System.Drawing.Size(312, 112)
        Me.pnlAmount.TabIndex = 611
        '
        'txtPayable
        '
        Me.txtPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPayable.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Data
        Me.txtPayable.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtPayable.EnterColor = System.Drawing.Color.Empty
        Me.txtPayable.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtPayable.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtPayable.LeaveColor = System.Drawing.Color.Empty
        Me.txtPayable.Location = New System.Drawing.Point(168, 80)
        Me.txtPayable.MyText = Nothing
        Me.txtPayable.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtPayable.Name = "txtPayable"
        Me.txtPayable.SecurityCode = Nothing
        Me.txtPayable.Size = New System.Drawing.Size(120, 22)
        Me.txtPayable.TabIndex = 605
        '
        'txtOrdAmt
        '
        Me.txtOrdAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrdAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Data
        Me.txtOrdAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtOrdAmt.EnterColor = System.Drawing.Color.Empty
        Me.txtOrdAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtOrdAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtOrdAmt.LeaveColor = System.Drawing.Color.Empty
        Me.txtOrdAmt.Location = New System.Drawing.Point(168, 16)
        Me.txtOrdAmt.MyText = Nothing
        Me.txtOrdAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtOrdAmt.Name = "txtOrdAmt"
        Me.txtOrdAmt.SecurityCode = Nothing
        Me.txtOrdAmt.Size = New System.Drawing.Size(104, 22)
        Me.txtOrdAmt.TabIndex = 609
        '
        'lblHeader
        '
        Me.lblHeader.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(712, 40)
        Me.lblHeader.TabIndex = 0
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmOrder
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(704, 544)
        Me.Controls.Add(Me.pnlBorder)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmOrder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Order Creation"
        Me.pnlBorder.ResumeLayout(False)
        Me.pnlControls.ResumeLayout(False)
        Me.pnlControls.PerformLayout()
        Me.pnlAmount.ResumeLayout(False)
        Me.pnlAmount.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
