Partial Class frmInward
#Region "Windows Form Designer generated code "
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

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInward))
        Me.pnlBorder = New System.Windows.Forms.Panel
        Me.pnlControls = New System.Windows.Forms.Panel
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtSupplierCode = New NewTexBoxControl.BISPLTextBox
        Me.pnlButton = New System.Windows.Forms.Panel
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtInwNo = New NewTexBoxControl.BISPLTextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtTotalAmt = New NewTexBoxControl.BISPLTextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtTax = New NewTexBoxControl.BISPLTextBox
        Me.dtpRecvDate = New System.Windows.Forms.DateTimePicker
        Me.Label9 = New System.Windows.Forms.Label
        Me.dtpDeliveryDate = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtPayable = New NewTexBoxControl.BISPLTextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtDiscount = New NewTexBoxControl.BISPLTextBox
        Me.pnlSave = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.CmdNo = New System.Windows.Forms.Button
        Me.cmdYes = New System.Windows.Forms.Button
        Me.dtInward = New FlexCell.Grid
        Me.txtRemarks = New NewTexBoxControl.BISPLTextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbSupplier = New System.Windows.Forms.ComboBox
        Me.txtRefNo = New NewTexBoxControl.BISPLTextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lvwBispl = New System.Windows.Forms.ListView
        Me.lblHeader = New System.Windows.Forms.Label
        Me.pnlBorder.SuspendLayout()
        Me.pnlControls.SuspendLayout()
        Me.pnlButton.SuspendLayout()
        Me.pnlSave.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBorder
        '
        Me.pnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBorder.Controls.Add(Me.pnlControls)
        Me.pnlBorder.Controls.Add(Me.lvwBispl)
        Me.pnlBorder.Controls.Add(Me.lblHeader)
        Me.pnlBorder.Location = New System.Drawing.Point(0, 0)
        Me.pnlBorder.Name = "pnlBorder"
        Me.pnlBorder.Size = New System.Drawing.Size(784, 568)
        Me.pnlBorder.TabIndex = 0
        '
        'pnlControls
        '
        Me.pnlControls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlControls.Controls.Add(Me.Label13)
        Me.pnlControls.Controls.Add(Me.txtSupplierCode)
        Me.pnlControls.Controls.Add(Me.pnlButton)
        Me.pnlControls.Controls.Add(Me.Label12)
        Me.pnlControls.Controls.Add(Me.txtInwNo)
        Me.pnlControls.Controls.Add(Me.Label11)
        Me.pnlControls.Controls.Add(Me.txtTotalAmt)
        Me.pnlControls.Controls.Add(Me.Label10)
        Me.pnlControls.Controls.Add(Me.txtTax)
        Me.pnlControls.Controls.Add(Me.dtpRecvDate)
        Me.pnlControls.Controls.Add(Me.Label9)
        Me.pnlControls.Controls.Add(Me.dtpDeliveryDate)
        Me.pnlControls.Controls.Add(Me.Label1)
        Me.pnlControls.Controls.Add(Me.Label8)
        Me.pnlControls.Controls.Add(Me.txtPayable)
        Me.pnlControls.Controls.Add(Me.Label7)
        Me.pnlControls.Controls.Add(Me.txtDiscount)
        Me.pnlControls.Controls.Add(Me.pnlSave)
        Me.pnlControls.Controls.Add(Me.dtInward)
        Me.pnlControls.Controls.Add(Me.txtRemarks)
        Me.pnlControls.Controls.Add(Me.Label5)
        Me.pnlControls.Controls.Add(Me.dtpDate)
        Me.pnlControls.Controls.Add(Me.Label4)
        Me.pnlControls.Controls.Add(Me.Label3)
        Me.pnlControls.Controls.Add(Me.cmbSupplier)
        Me.pnlControls.Controls.Add(Me.txtRefNo)
        Me.pnlControls.Controls.Add(Me.Label2)
        Me.pnlControls.Location = New System.Drawing.Point(40, 64)
        Me.pnlControls.Name = "pnlControls"
        Me.pnlControls.Size = New System.Drawing.Size(704, 496)
        Me.pnlControls.TabIndex = 2
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(336, 48)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(97, 13)
        Me.Label13.TabIndex = 272
        Me.Label13.Text = "Supplier Code"
        '
        'txtSupplierCode
        '
        Me.txtSupplierCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSupplierCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.NoStyle
        Me.txtSupplierCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.On
        Me.txtSupplierCode.EnterColor = System.Drawing.Color.Empty
        Me.txtSupplierCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.None
        Me.txtSupplierCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtSupplierCode.LeaveColor = System.Drawing.Color.Empty
        Me.txtSupplierCode.Location = New System.Drawing.Point(448, 48)
        Me.txtSupplierCode.MyText = Nothing
        Me.txtSupplierCode.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtSupplierCode.Name = "txtSupplierCode"
        Me.txtSupplierCode.SecurityCode = Nothing
        Me.txtSupplierCode.Size = New System.Drawing.Size(192, 22)
        Me.txtSupplierCode.TabIndex = 280
        '
        'pnlButton
        '
        Me.pnlButton.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlButton.Controls.Add(Me.cmdExit)
        Me.pnlButton.Controls.Add(Me.cmdDelete)
        Me.pnlButton.Controls.Add(Me.cmdSave)
        Me.pnlButton.Location = New System.Drawing.Point(8, 448)
        Me.pnlButton.Name = "pnlButton"
        Me.pnlButton.Size = New System.Drawing.Size(688, 40)
        Me.pnlButton.TabIndex = 270
        '
        'cmdExit
        '
        Me.cmdExit.BackgroundImage = CType(resources.GetObject("cmdExit.BackgroundImage"), System.Drawing.Image)
        Me.cmdExit.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.Location = New System.Drawing.Point(96, 8)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(72, 24)
        Me.cmdExit.TabIndex = 6
        Me.cmdExit.Text = "Exit"
        '
        'cmdDelete
        '
        Me.cmdDelete.BackgroundImage = CType(resources.GetObject("cmdDelete.BackgroundImage"), System.Drawing.Image)
        Me.cmdDelete.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.Location = New System.Drawing.Point(184, 8)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(72, 24)
        Me.cmdDelete.TabIndex = 5
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.Visible = False
        '
        'cmdSave
        '
        Me.cmdSave.BackgroundImage = CType(resources.GetObject("cmdSave.BackgroundImage"), System.Drawing.Image)
        Me.cmdSave.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(8, 8)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(72, 24)
        Me.cmdSave.TabIndex = 3
        Me.cmdSave.Text = "Save"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(336, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(50, 13)
        Me.Label12.TabIndex = 269
        Me.Label12.Text = "MR No."
        '
        'txtInwNo
        '
        Me.txtInwNo.BackColor = System.Drawing.Color.SeaShell
        Me.txtInwNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInwNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.NoStyle
        Me.txtInwNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.On
        Me.txtInwNo.EnterColor = System.Drawing.Color.Empty
        Me.txtInwNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.None
        Me.txtInwNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtInwNo.LeaveColor = System.Drawing.Color.Empty
        Me.txtInwNo.Location = New System.Drawing.Point(448, 16)
        Me.txtInwNo.MyText = Nothing
        Me.txtInwNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtInwNo.Name = "txtInwNo"
        Me.txtInwNo.ReadOnly = True
        Me.txtInwNo.SecurityCode = Nothing
        Me.txtInwNo.Size = New System.Drawing.Size(192, 22)
        Me.txtInwNo.TabIndex = 268
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 320)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(94, 13)
        Me.Label11.TabIndex = 266
        Me.Label11.Text = "Total Amount"
        '
        'txtTotalAmt
        '
        Me.txtTotalAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.NoStyle
        Me.txtTotalAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Off
        Me.txtTotalAmt.EnterColor = System.Drawing.Color.Empty
        Me.txtTotalAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.None
        Me.txtTotalAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtTotalAmt.LeaveColor = System.Drawing.Color.Empty
        Me.txtTotalAmt.Location = New System.Drawing.Point(152, 320)
        Me.txtTotalAmt.MyText = Nothing
        Me.txtTotalAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtTotalAmt.Name = "txtTotalAmt"
        Me.txtTotalAmt.SecurityCode = Nothing
        Me.txtTotalAmt.Size = New System.Drawing.Size(136, 22)
        Me.txtTotalAmt.TabIndex = 267
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 352)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(122, 13)
        Me.Label10.TabIndex = 263
        Me.Label10.Text = "Total Tax Amount"
        '
        'txtTax
        '
        Me.txtTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTax.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.NoStyle
        Me.txtTax.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Off
        Me.txtTax.EnterColor = System.Drawing.Color.Empty
        Me.txtTax.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.None
        Me.txtTax.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtTax.LeaveColor = System.Drawing.Color.Empty
        Me.txtTax.Location = New System.Drawing.Point(152, 352)
        Me.txtTax.MyText = Nothing
        Me.txtTax.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtTax.Name = "txtTax"
        Me.txtTax.SecurityCode = Nothing
        Me.txtTax.Size = New System.Drawing.Size(80, 22)
        Me.txtTax.TabIndex = 264
        '
        'dtpRecvDate
        '
        Me.dtpRecvDate.CalendarFont = New System.Drawing.Font("Monotype Corsiva", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpRecvDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpRecvDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpRecvDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpRecvDate.Location = New System.Drawing.Point(128, 112)
        Me.dtpRecvDate.Name = "dtpRecvDate"
        Me.dtpRecvDate.Size = New System.Drawing.Size(192, 21)
        Me.dtpRecvDate.TabIndex = 4
        Me.dtpRecvDate.Value = New Date(2008, 1, 17, 0, 0, 0, 0)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 112)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 13)
        Me.Label9.TabIndex = 262
        Me.Label9.Text = "Recv. Date "
        '
        'dtpDeliveryDate
        '
        Me.dtpDeliveryDate.CalendarFont = New System.Drawing.Font("Monotype Corsiva", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDeliveryDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpDeliveryDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDeliveryDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDeliveryDate.Location = New System.Drawing.Point(448, 80)
        Me.dtpDeliveryDate.Name = "dtpDeliveryDate"
        Me.dtpDeliveryDate.Size = New System.Drawing.Size(192, 21)
        Me.dtpDeliveryDate.TabIndex = 3
        Me.dtpDeliveryDate.Value = New Date(2008, 1, 17, 0, 0, 0, 0)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(336, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 13)
        Me.Label1.TabIndex = 260
        Me.Label1.Text = "Delivery Date"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 416)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(85, 13)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Net Payable"
        '
        'txtPayable
        '
        Me.txtPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPayable.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.NoStyle
        Me.txtPayable.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Off
        Me.txtPayable.EnterColor = System.Drawing.Color.Empty
        Me.txtPayable.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.None
        Me.txtPayable.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtPayable.LeaveColor = System.Drawing.Color.Empty
        Me.txtPayable.Location = New System.Drawing.Point(152, 416)
        Me.txtPayable.MyText = Nothing
        Me.txtPayable.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtPayable.Name = "txtPayable"
        Me.txtPayable.SecurityCode = Nothing
        Me.txtPayable.Size = New System.Drawing.Size(136, 22)
        Me.txtPayable.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 384)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Rnd. Off"
        '
        'txtDiscount
        '
        Me.txtDiscount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDiscount.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Trailing
        Me.txtDiscount.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Off
        Me.txtDiscount.EnterColor = System.Drawing.Color.Empty
        Me.txtDiscount.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.None
        Me.txtDiscount.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtDiscount.LeaveColor = System.Drawing.Color.Empty
        Me.txtDiscount.Location = New System.Drawing.Point(152, 384)
        Me.txtDiscount.MyText = Nothing
        Me.txtDiscount.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtDiscount.Name = "txtDiscount"
        Me.txtDiscount.SecurityCode = Nothing
        Me.txtDiscount.Size = New System.Drawing.Size(80, 22)
        Me.txtDiscount.TabIndex = 258
        '
        'pnlSave
        '
        Me.pnlSave.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSave.Controls.Add(Me.Label6)
        Me.pnlSave.Controls.Add(Me.CmdNo)
        Me.pnlSave.Controls.Add(Me.cmdYes)
        Me.pnlSave.Location = New System.Drawing.Point(552, 328)
        Me.pnlSave.Name = "pnlSave"
        Me.pnlSave.Size = New System.Drawing.Size(136, 64)
        Me.pnlSave.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(56, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 16)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Save"
        '
        'CmdNo
        '
        Me.CmdNo.BackgroundImage = CType(resources.GetObject("CmdNo.BackgroundImage"), System.Drawing.Image)
        Me.CmdNo.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdNo.Location = New System.Drawing.Point(80, 24)
        Me.CmdNo.Name = "CmdNo"
        Me.CmdNo.Size = New System.Drawing.Size(48, 24)
        Me.CmdNo.TabIndex = 1
        Me.CmdNo.Text = "No"
        '
        'cmdYes
        '
        Me.cmdYes.BackgroundImage = CType(resources.GetObject("cmdYes.BackgroundImage"), System.Drawing.Image)
        Me.cmdYes.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdYes.Location = New System.Drawing.Point(16, 24)
        Me.cmdYes.Name = "cmdYes"
        Me.cmdYes.Size = New System.Drawing.Size(48, 24)
        Me.cmdYes.TabIndex = 0
        Me.cmdYes.Text = "Yes"
        '
        'dtInward
        '
        Me.dtInward.AutoSize = True
        Me.dtInward.BackColorFixed = System.Drawing.Color.FloralWhite
        Me.dtInward.BorderStyle = FlexCell.Grid.BorderStyleEnum.FixedSingle
        Me.dtInward.CheckedImage = CType(resources.GetObject("dtInward.CheckedImage"), System.Drawing.Bitmap)
        Me.dtInward.Cols = 11
        Me.dtInward.DisplayRowNumber = True
        Me.dtInward.Location = New System.Drawing.Point(8, 144)
        Me.dtInward.Name = "dtInward"
        Me.dtInward.Rows = 2
        Me.dtInward.Size = New System.Drawing.Size(680, 160)
        Me.dtInward.TabIndex = 6
        Me.dtInward.UncheckedImage = CType(resources.GetObject("dtInward.UncheckedImage"), System.Drawing.Bitmap)
        '
        'txtRemarks
        '
        Me.txtRemarks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRemarks.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.NoStyle
        Me.txtRemarks.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.On
        Me.txtRemarks.EnterColor = System.Drawing.Color.Empty
        Me.txtRemarks.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.None
        Me.txtRemarks.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtRemarks.LeaveColor = System.Drawing.Color.Empty
        Me.txtRemarks.Location = New System.Drawing.Point(448, 112)
        Me.txtRemarks.MyText = Nothing
        Me.txtRemarks.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.SecurityCode = Nothing
        Me.txtRemarks.Size = New System.Drawing.Size(192, 22)
        Me.txtRemarks.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(336, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Description"
        '
        'dtpDate
        '
        Me.dtpDate.CalendarFont = New System.Drawing.Font("Monotype Corsiva", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDate.Location = New System.Drawing.Point(128, 80)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(192, 21)
        Me.dtpDate.TabIndex = 2
        Me.dtpDate.Value = New Date(2008, 1, 17, 0, 0, 0, 0)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Order Date"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Ref.No."
        '
        'cmbSupplier
        '
        Me.cmbSupplier.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSupplier.Location = New System.Drawing.Point(128, 48)
        Me.cmbSupplier.Name = "cmbSupplier"
        Me.cmbSupplier.Size = New System.Drawing.Size(192, 21)
        Me.cmbSupplier.TabIndex = 1
        '
        'txtRefNo
        '
        Me.txtRefNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRefNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.NoStyle
        Me.txtRefNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.On
        Me.txtRefNo.EnterColor = System.Drawing.Color.Empty
        Me.txtRefNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.None
        Me.txtRefNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtRefNo.LeaveColor = System.Drawing.Color.Empty
        Me.txtRefNo.Location = New System.Drawing.Point(128, 16)
        Me.txtRefNo.MyText = Nothing
        Me.txtRefNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtRefNo.Name = "txtRefNo"
        Me.txtRefNo.SecurityCode = Nothing
        Me.txtRefNo.Size = New System.Drawing.Size(192, 22)
        Me.txtRefNo.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Supplier Name"
        '
        'lvwBispl
        '
        Me.lvwBispl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwBispl.FullRowSelect = True
        Me.lvwBispl.GridLines = True
        Me.lvwBispl.Location = New System.Drawing.Point(0, 32)
        Me.lvwBispl.Name = "lvwBispl"
        Me.lvwBispl.Size = New System.Drawing.Size(784, 536)
        Me.lvwBispl.TabIndex = 1
        Me.lvwBispl.UseCompatibleStateImageBehavior = False
        Me.lvwBispl.View = System.Windows.Forms.View.Details
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.White
        Me.lblHeader.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(784, 32)
        Me.lblHeader.TabIndex = 0
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmInward
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(784, 568)
        Me.Controls.Add(Me.pnlBorder)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmInward"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmInward"
        Me.pnlBorder.ResumeLayout(False)
        Me.pnlControls.ResumeLayout(False)
        Me.pnlControls.PerformLayout()
        Me.pnlButton.ResumeLayout(False)
        Me.pnlSave.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbSupplier As System.Windows.Forms.ComboBox
    Friend WithEvents txtRefNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtRemarks As NewTexBoxControl.BISPLTextBox
    Friend WithEvents pnlSave As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CmdNo As System.Windows.Forms.Button
    Friend WithEvents cmdYes As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dtInward As FlexCell.Grid
    Friend WithEvents pnlBorder As System.Windows.Forms.Panel
    Friend WithEvents pnlControls As System.Windows.Forms.Panel
    Friend WithEvents lvwBispl As System.Windows.Forms.ListView
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents txtPayable As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtDiscount As NewTexBoxControl.BISPLTextBox
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTax As NewTexBoxControl.BISPLTextBox
    Friend WithEvents dtpRecvDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDeliveryDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtTotalAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtInwNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents pnlButton As System.Windows.Forms.Panel
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtSupplierCode As NewTexBoxControl.BISPLTextBox
#End Region
End Class
