Partial Class frmGeneralBill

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
    Friend WithEvents pnlControls As System.Windows.Forms.Panel
    Friend WithEvents cmbSave As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents dtFormSeries As FlexCell.Grid
    Friend WithEvents dtpBillDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtPartyName As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtRndOff As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtTotalAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtTax As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtPayable As NewTexBoxControl.BISPLTextBox
    Friend WithEvents dtInward As FlexCell.Grid
    Friend WithEvents txtPartyCode As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents pnlBorder As System.Windows.Forms.Panel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGeneralBill))
        Me.pnlBorder = New System.Windows.Forms.Panel
        Me.pnlControls = New System.Windows.Forms.Panel
        Me.cmbSave = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.dtFormSeries = New FlexCell.Grid
        Me.dtpBillDate = New System.Windows.Forms.DateTimePicker
        Me.txtPartyName = New NewTexBoxControl.BISPLTextBox
        Me.txtRndOff = New NewTexBoxControl.BISPLTextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtTotalAmt = New NewTexBoxControl.BISPLTextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtTax = New NewTexBoxControl.BISPLTextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtPayable = New NewTexBoxControl.BISPLTextBox
        Me.dtInward = New FlexCell.Grid
        Me.txtPartyCode = New NewTexBoxControl.BISPLTextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblHeader = New System.Windows.Forms.Label
        Me.pnlBorder.SuspendLayout()
        Me.pnlControls.SuspendLayout()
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
        Me.pnlControls.Controls.Add(Me.cmbSave)
        Me.pnlControls.Controls.Add(Me.cmdExit)
        Me.pnlControls.Controls.Add(Me.dtFormSeries)
        Me.pnlControls.Controls.Add(Me.dtpBillDate)
        Me.pnlControls.Controls.Add(Me.txtPartyName)
        Me.pnlControls.Controls.Add(Me.txtRndOff)
        Me.pnlControls.Controls.Add(Me.Label14)
        Me.pnlControls.Controls.Add(Me.Label11)
        Me.pnlControls.Controls.Add(Me.txtTotalAmt)
        Me.pnlControls.Controls.Add(Me.Label12)
        Me.pnlControls.Controls.Add(Me.txtTax)
        Me.pnlControls.Controls.Add(Me.Label13)
        Me.pnlControls.Controls.Add(Me.txtPayable)
        Me.pnlControls.Controls.Add(Me.dtInward)
        Me.pnlControls.Controls.Add(Me.txtPartyCode)
        Me.pnlControls.Controls.Add(Me.Label5)
        Me.pnlControls.Controls.Add(Me.Label4)
        Me.pnlControls.Controls.Add(Me.Label16)
        Me.pnlControls.Location = New System.Drawing.Point(0, 48)
        Me.pnlControls.Name = "pnlControls"
        Me.pnlControls.Size = New System.Drawing.Size(704, 496)
        Me.pnlControls.TabIndex = 3
        '
        'cmbSave
        '
        Me.cmbSave.BackgroundImage = CType(resources.GetObject("cmbSave.BackgroundImage"), System.Drawing.Image)
        Me.cmbSave.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSave.Location = New System.Drawing.Point(16, 448)
        Me.cmbSave.Name = "cmbSave"
        Me.cmbSave.Size = New System.Drawing.Size(80, 24)
        Me.cmbSave.TabIndex = 590
        Me.cmbSave.Text = "Save"
        '
        'cmdExit
        '
        Me.cmdExit.BackgroundImage = CType(resources.GetObject("cmdExit.BackgroundImage"), System.Drawing.Image)
        Me.cmdExit.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.Location = New System.Drawing.Point(112, 448)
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
        Me.dtFormSeries.Location = New System.Drawing.Point(328, 320)
        Me.dtFormSeries.Name = "dtFormSeries"
        Me.dtFormSeries.Rows = 2
        Me.dtFormSeries.Size = New System.Drawing.Size(248, 96)
        Me.dtFormSeries.TabIndex = 588
        Me.dtFormSeries.UncheckedImage = CType(resources.GetObject("dtFormSeries.UncheckedImage"), System.Drawing.Bitmap)
        '
        'dtpBillDate
        '
        Me.dtpBillDate.CalendarFont = New System.Drawing.Font("Monotype Corsiva", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpBillDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpBillDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpBillDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBillDate.Location = New System.Drawing.Point(144, 8)
        Me.dtpBillDate.Name = "dtpBillDate"
        Me.dtpBillDate.Size = New System.Drawing.Size(184, 21)
        Me.dtpBillDate.TabIndex = 1
        Me.dtpBillDate.Value = New Date(2008, 1, 17, 0, 0, 0, 0)
        '
        'txtPartyName
        '
        Me.txtPartyName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPartyName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPartyName.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.alpha
        Me.txtPartyName.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Manatory
        Me.txtPartyName.EnterColor = System.Drawing.Color.Empty
        Me.txtPartyName.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Manatory
        Me.txtPartyName.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtPartyName.LeaveColor = System.Drawing.Color.Empty
        Me.txtPartyName.Location = New System.Drawing.Point(144, 40)
        Me.txtPartyName.MyText = Nothing
        Me.txtPartyName.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtPartyName.Name = "txtPartyName"
        Me.txtPartyName.SecurityCode = Nothing
        Me.txtPartyName.Size = New System.Drawing.Size(184, 22)
        Me.txtPartyName.TabIndex = 2
        '
        'txtRndOff
        '
        Me.txtRndOff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRndOff.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.numeric
        Me.txtRndOff.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Manatory
        Me.txtRndOff.EnterColor = System.Drawing.Color.Empty
        Me.txtRndOff.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Manatory
        Me.txtRndOff.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtRndOff.LeaveColor = System.Drawing.Color.Empty
        Me.txtRndOff.Location = New System.Drawing.Point(160, 384)
        Me.txtRndOff.MyText = Nothing
        Me.txtRndOff.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtRndOff.Name = "txtRndOff"
        Me.txtRndOff.SecurityCode = Nothing
        Me.txtRndOff.Size = New System.Drawing.Size(80, 22)
        Me.txtRndOff.TabIndex = 275
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(16, 384)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(54, 13)
        Me.Label14.TabIndex = 274
        Me.Label14.Text = "Rnd Off"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(16, 320)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(94, 13)
        Me.Label11.TabIndex = 272
        Me.Label11.Text = "Total Amount"
        '
        'txtTotalAmt
        '
        Me.txtTotalAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.numeric
        Me.txtTotalAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Manatory
        Me.txtTotalAmt.EnterColor = System.Drawing.Color.Empty
        Me.txtTotalAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Manatory
        Me.txtTotalAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtTotalAmt.LeaveColor = System.Drawing.Color.Empty
        Me.txtTotalAmt.Location = New System.Drawing.Point(160, 320)
        Me.txtTotalAmt.MyText = Nothing
        Me.txtTotalAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtTotalAmt.Name = "txtTotalAmt"
        Me.txtTotalAmt.SecurityCode = Nothing
        Me.txtTotalAmt.Size = New System.Drawing.Size(136, 22)
        Me.txtTotalAmt.TabIndex = 273
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(16, 352)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(122, 13)
        Me.Label12.TabIndex = 270
        Me.Label12.Text = "Total Tax Amount"
        '
        'txtTax
        '
        Me.txtTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTax.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.numeric
        Me.txtTax.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Manatory
        Me.txtTax.EnterColor = System.Drawing.Color.Empty
        Me.txtTax.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Manatory
        Me.txtTax.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtTax.LeaveColor = System.Drawing.Color.Empty
        Me.txtTax.Location = New System.Drawing.Point(160, 352)
        Me.txtTax.MyText = Nothing
        Me.txtTax.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtTax.Name = "txtTax"
        Me.txtTax.SecurityCode = Nothing
        Me.txtTax.Size = New System.Drawing.Size(80, 22)
        Me.txtTax.TabIndex = 271
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(16, 416)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(85, 13)
        Me.Label13.TabIndex = 269
        Me.Label13.Text = "Net Payable"
        '
        'txtPayable
        '
        Me.txtPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPayable.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.numeric
        Me.txtPayable.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Manatory
        Me.txtPayable.EnterColor = System.Drawing.Color.Empty
        Me.txtPayable.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Manatory
        Me.txtPayable.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtPayable.LeaveColor = System.Drawing.Color.Empty
        Me.txtPayable.Location = New System.Drawing.Point(160, 416)
        Me.txtPayable.MyText = Nothing
        Me.txtPayable.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtPayable.Name = "txtPayable"
        Me.txtPayable.SecurityCode = Nothing
        Me.txtPayable.Size = New System.Drawing.Size(136, 22)
        Me.txtPayable.TabIndex = 268
        '
        'dtInward
        '
        Me.dtInward.BorderStyle = FlexCell.Grid.BorderStyleEnum.Etched
        Me.dtInward.CheckedImage = CType(resources.GetObject("dtInward.CheckedImage"), System.Drawing.Bitmap)
        Me.dtInward.Cols = 10
        Me.dtInward.DefaultFont = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtInward.DisplayRowNumber = True
        Me.dtInward.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtInward.Location = New System.Drawing.Point(16, 112)
        Me.dtInward.Name = "dtInward"
        Me.dtInward.NullText = "0"
        Me.dtInward.Rows = 2
        Me.dtInward.Size = New System.Drawing.Size(672, 192)
        Me.dtInward.TabIndex = 8
        Me.dtInward.UncheckedImage = CType(resources.GetObject("dtInward.UncheckedImage"), System.Drawing.Bitmap)
        '
        'txtPartyCode
        '
        Me.txtPartyCode.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtPartyCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPartyCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.numeric
        Me.txtPartyCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Manatory
        Me.txtPartyCode.EnterColor = System.Drawing.Color.Empty
        Me.txtPartyCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Manatory
        Me.txtPartyCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtPartyCode.LeaveColor = System.Drawing.Color.Empty
        Me.txtPartyCode.Location = New System.Drawing.Point(144, 72)
        Me.txtPartyCode.MyText = Nothing
        Me.txtPartyCode.MyTextBoxColor = System.Drawing.Color.White
        Me.txtPartyCode.Name = "txtPartyCode"
        Me.txtPartyCode.SecurityCode = Nothing
        Me.txtPartyCode.Size = New System.Drawing.Size(184, 22)
        Me.txtPartyCode.TabIndex = 587
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(105, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Customer Code"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Customer Name"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(16, 8)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(61, 13)
        Me.Label16.TabIndex = 6
        Me.Label16.Text = "Bill Date"
        '
        'lblHeader
        '
        Me.lblHeader.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(704, 40)
        Me.lblHeader.TabIndex = 0
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmGeneralBill
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(704, 544)
        Me.Controls.Add(Me.pnlBorder)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmGeneralBill"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmGeneralBill"
        Me.pnlBorder.ResumeLayout(False)
        Me.pnlControls.ResumeLayout(False)
        Me.pnlControls.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
