<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockReceive
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents pnlControls As System.Windows.Forms.Panel
    Friend WithEvents dtGR As FlexCell.Grid
    Friend WithEvents dtInward As FlexCell.Grid
    Friend WithEvents PnlAmount As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtTotalAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtTax As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtTotKitBv As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtTotBv As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtRndOff As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtPayable As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents pnlButton As System.Windows.Forms.Panel
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmbSave As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmStockReceive))
        Me.pnlBorder = New System.Windows.Forms.Panel
        Me.pnlControls = New System.Windows.Forms.Panel
        Me.pnlButton = New System.Windows.Forms.Panel
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmbSave = New System.Windows.Forms.Button
        Me.PnlAmount = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtTotalAmt = New NewTexBoxControl.BISPLTextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtTax = New NewTexBoxControl.BISPLTextBox
        Me.txtTotKitBv = New NewTexBoxControl.BISPLTextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtTotBv = New NewTexBoxControl.BISPLTextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtRndOff = New NewTexBoxControl.BISPLTextBox
        Me.txtPayable = New NewTexBoxControl.BISPLTextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.dtInward = New FlexCell.Grid
        Me.dtGR = New FlexCell.Grid
        Me.lblHeader = New System.Windows.Forms.Label
        Me.pnlBorder.SuspendLayout()
        Me.pnlControls.SuspendLayout()
        Me.pnlButton.SuspendLayout()
        Me.PnlAmount.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBorder
        '
        Me.pnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBorder.Controls.Add(Me.pnlControls)
        Me.pnlBorder.Controls.Add(Me.lblHeader)
        Me.pnlBorder.Location = New System.Drawing.Point(0, 0)
        Me.pnlBorder.Name = "pnlBorder"
        Me.pnlBorder.Size = New System.Drawing.Size(656, 632)
        Me.pnlBorder.TabIndex = 0
        '
        'pnlControls
        '
        Me.pnlControls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlControls.Controls.Add(Me.pnlButton)
        Me.pnlControls.Controls.Add(Me.PnlAmount)
        Me.pnlControls.Controls.Add(Me.dtInward)
        Me.pnlControls.Controls.Add(Me.dtGR)
        Me.pnlControls.Location = New System.Drawing.Point(0, 48)
        Me.pnlControls.Name = "pnlControls"
        Me.pnlControls.Size = New System.Drawing.Size(840, 608)
        Me.pnlControls.TabIndex = 1
        '
        'pnlButton
        '
        Me.pnlButton.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlButton.Controls.Add(Me.cmdExit)
        Me.pnlButton.Controls.Add(Me.cmbSave)
        Me.pnlButton.Location = New System.Drawing.Point(8, 536)
        Me.pnlButton.Name = "pnlButton"
        Me.pnlButton.Size = New System.Drawing.Size(304, 40)
        Me.pnlButton.TabIndex = 601
        '
        'cmdExit
        '
        Me.cmdExit.BackgroundImage = CType(resources.GetObject("cmdExit.BackgroundImage"), System.Drawing.Image)
        Me.cmdExit.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.Location = New System.Drawing.Point(128, 8)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(120, 24)
        Me.cmdExit.TabIndex = 593
        Me.cmdExit.Text = "Exit"
        '
        'cmbSave
        '
        Me.cmbSave.BackgroundImage = CType(resources.GetObject("cmbSave.BackgroundImage"), System.Drawing.Image)
        Me.cmbSave.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSave.Location = New System.Drawing.Point(8, 8)
        Me.cmbSave.Name = "cmbSave"
        Me.cmbSave.Size = New System.Drawing.Size(104, 24)
        Me.cmbSave.TabIndex = 592
        Me.cmbSave.Text = "Save"
        '
        'PnlAmount
        '
        Me.PnlAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlAmount.Controls.Add(Me.Label11)
        Me.PnlAmount.Controls.Add(Me.txtTotalAmt)
        Me.PnlAmount.Controls.Add(Me.Label12)
        Me.PnlAmount.Controls.Add(Me.txtTax)
        Me.PnlAmount.Controls.Add(Me.txtTotKitBv)
        Me.PnlAmount.Controls.Add(Me.Label15)
        Me.PnlAmount.Controls.Add(Me.txtTotBv)
        Me.PnlAmount.Controls.Add(Me.Label16)
        Me.PnlAmount.Controls.Add(Me.txtRndOff)
        Me.PnlAmount.Controls.Add(Me.txtPayable)
        Me.PnlAmount.Controls.Add(Me.Label13)
        Me.PnlAmount.Controls.Add(Me.Label14)
        Me.PnlAmount.Location = New System.Drawing.Point(8, 368)
        Me.PnlAmount.Name = "PnlAmount"
        Me.PnlAmount.Size = New System.Drawing.Size(288, 160)
        Me.PnlAmount.TabIndex = 600
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(96, 16)
        Me.Label11.TabIndex = 601
        Me.Label11.Text = "Total Amount"
        '
        'txtTotalAmt
        '
        Me.txtTotalAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalAmt.DataStyle = CType(0, NewTexBoxControl.BISPLTextBox.DataStayles)
        Me.txtTotalAmt.DRequired = CType(0, NewTexBoxControl.BISPLTextBox.DataRequired)
        Me.txtTotalAmt.EnterColor = System.Drawing.Color.Empty
        Me.txtTotalAmt.ERequired = CType(0, NewTexBoxControl.BISPLTextBox.EnterRequired)
        Me.txtTotalAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtTotalAmt.LeaveColor = System.Drawing.Color.Empty
        Me.txtTotalAmt.Location = New System.Drawing.Point(136, 56)
        Me.txtTotalAmt.MyText = Nothing
        Me.txtTotalAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtTotalAmt.Name = "txtTotalAmt"
        Me.txtTotalAmt.SecurityCode = Nothing
        Me.txtTotalAmt.Size = New System.Drawing.Size(136, 22)
        Me.txtTotalAmt.TabIndex = 602
        Me.txtTotalAmt.Text = ""
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(8, 80)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 16)
        Me.Label12.TabIndex = 599
        Me.Label12.Text = "Total Tax Amount"
        '
        'txtTax
        '
        Me.txtTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTax.DataStyle = CType(0, NewTexBoxControl.BISPLTextBox.DataStayles)
        Me.txtTax.DRequired = CType(0, NewTexBoxControl.BISPLTextBox.DataRequired)
        Me.txtTax.EnterColor = System.Drawing.Color.Empty
        Me.txtTax.ERequired = CType(0, NewTexBoxControl.BISPLTextBox.EnterRequired)
        Me.txtTax.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtTax.LeaveColor = System.Drawing.Color.Empty
        Me.txtTax.Location = New System.Drawing.Point(136, 80)
        Me.txtTax.MyText = Nothing
        Me.txtTax.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtTax.Name = "txtTax"
        Me.txtTax.SecurityCode = Nothing
        Me.txtTax.Size = New System.Drawing.Size(80, 22)
        Me.txtTax.TabIndex = 600
        Me.txtTax.Text = ""
        '
        'txtTotKitBv
        '
        Me.txtTotKitBv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotKitBv.DataStyle = CType(0, NewTexBoxControl.BISPLTextBox.DataStayles)
        Me.txtTotKitBv.DRequired = CType(0, NewTexBoxControl.BISPLTextBox.DataRequired)
        Me.txtTotKitBv.EnterColor = System.Drawing.Color.Empty
        Me.txtTotKitBv.ERequired = CType(0, NewTexBoxControl.BISPLTextBox.EnterRequired)
        Me.txtTotKitBv.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtTotKitBv.LeaveColor = System.Drawing.Color.Empty
        Me.txtTotKitBv.Location = New System.Drawing.Point(136, 32)
        Me.txtTotKitBv.MyText = Nothing
        Me.txtTotKitBv.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtTotKitBv.Name = "txtTotKitBv"
        Me.txtTotKitBv.SecurityCode = Nothing
        Me.txtTotKitBv.Size = New System.Drawing.Size(136, 22)
        Me.txtTotKitBv.TabIndex = 598
        Me.txtTotKitBv.Text = ""
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(8, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(72, 16)
        Me.Label15.TabIndex = 595
        Me.Label15.Text = "Total B.V."
        '
        'txtTotBv
        '
        Me.txtTotBv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotBv.DataStyle = CType(0, NewTexBoxControl.BISPLTextBox.DataStayles)
        Me.txtTotBv.DRequired = CType(0, NewTexBoxControl.BISPLTextBox.DataRequired)
        Me.txtTotBv.EnterColor = System.Drawing.Color.Empty
        Me.txtTotBv.ERequired = CType(0, NewTexBoxControl.BISPLTextBox.EnterRequired)
        Me.txtTotBv.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtTotBv.LeaveColor = System.Drawing.Color.Empty
        Me.txtTotBv.Location = New System.Drawing.Point(136, 8)
        Me.txtTotBv.MyText = Nothing
        Me.txtTotBv.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtTotBv.Name = "txtTotBv"
        Me.txtTotBv.SecurityCode = Nothing
        Me.txtTotBv.Size = New System.Drawing.Size(136, 22)
        Me.txtTotBv.TabIndex = 596
        Me.txtTotBv.Text = ""
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(8, 32)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(96, 16)
        Me.Label16.TabIndex = 597
        Me.Label16.Text = "Total Kit B.V."
        '
        'txtRndOff
        '
        Me.txtRndOff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRndOff.DataStyle = CType(0, NewTexBoxControl.BISPLTextBox.DataStayles)
        Me.txtRndOff.DRequired = CType(0, NewTexBoxControl.BISPLTextBox.DataRequired)
        Me.txtRndOff.EnterColor = System.Drawing.Color.Empty
        Me.txtRndOff.ERequired = CType(0, NewTexBoxControl.BISPLTextBox.EnterRequired)
        Me.txtRndOff.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtRndOff.LeaveColor = System.Drawing.Color.Empty
        Me.txtRndOff.Location = New System.Drawing.Point(136, 104)
        Me.txtRndOff.MyText = Nothing
        Me.txtRndOff.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtRndOff.Name = "txtRndOff"
        Me.txtRndOff.SecurityCode = Nothing
        Me.txtRndOff.Size = New System.Drawing.Size(80, 22)
        Me.txtRndOff.TabIndex = 279
        Me.txtRndOff.Text = ""
        '
        'txtPayable
        '
        Me.txtPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPayable.DataStyle = CType(0, NewTexBoxControl.BISPLTextBox.DataStayles)
        Me.txtPayable.DRequired = CType(0, NewTexBoxControl.BISPLTextBox.DataRequired)
        Me.txtPayable.EnterColor = System.Drawing.Color.Empty
        Me.txtPayable.ERequired = CType(0, NewTexBoxControl.BISPLTextBox.EnterRequired)
        Me.txtPayable.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtPayable.LeaveColor = System.Drawing.Color.Empty
        Me.txtPayable.Location = New System.Drawing.Point(136, 128)
        Me.txtPayable.MyText = Nothing
        Me.txtPayable.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtPayable.Name = "txtPayable"
        Me.txtPayable.SecurityCode = Nothing
        Me.txtPayable.Size = New System.Drawing.Size(136, 22)
        Me.txtPayable.TabIndex = 276
        Me.txtPayable.Text = ""
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(8, 128)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 16)
        Me.Label13.TabIndex = 277
        Me.Label13.Text = "Net Payable"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(8, 104)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 16)
        Me.Label14.TabIndex = 278
        Me.Label14.Text = "Rnd Off"
        '
        'dtInward
        '
        Me.dtInward.BorderStyle = CType(1, FlexCell.Grid.BorderStyleEnum)
        Me.dtInward.CheckedImage = CType(resources.GetObject("dtInward.CheckedImage"), System.Drawing.Bitmap)
        Me.dtInward.Cols = 8
        Me.dtInward.DefaultFont = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtInward.DisplayRowNumber = True
        Me.dtInward.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtInward.Location = New System.Drawing.Point(11, 176)
        Me.dtInward.Name = "dtInward"
        Me.dtInward.NullText = "0"
        Me.dtInward.Rows = 2
        Me.dtInward.Size = New System.Drawing.Size(632, 192)
        Me.dtInward.TabIndex = 596
        Me.dtInward.UncheckedImage = CType(resources.GetObject("dtInward.UncheckedImage"), System.Drawing.Bitmap)
        '
        'dtGR
        '
        Me.dtGR.BorderStyle = CType(1, FlexCell.Grid.BorderStyleEnum)
        Me.dtGR.CheckedImage = CType(resources.GetObject("dtGR.CheckedImage"), System.Drawing.Bitmap)
        Me.dtGR.Cols = 8
        Me.dtGR.DefaultFont = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtGR.DisplayRowNumber = True
        Me.dtGR.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtGR.Location = New System.Drawing.Point(8, 8)
        Me.dtGR.Name = "dtGR"
        Me.dtGR.NullText = "0"
        Me.dtGR.Rows = 2
        Me.dtGR.Size = New System.Drawing.Size(632, 160)
        Me.dtGR.TabIndex = 595
        Me.dtGR.UncheckedImage = CType(resources.GetObject("dtGR.UncheckedImage"), System.Drawing.Bitmap)
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.CornflowerBlue
        Me.lblHeader.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(656, 48)
        Me.lblHeader.TabIndex = 0
        '
        'frmStockReceive
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(656, 632)
        Me.Controls.Add(Me.pnlBorder)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmStockReceive"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmStockReceive"
        Me.pnlBorder.ResumeLayout(False)
        Me.pnlControls.ResumeLayout(False)
        Me.pnlButton.ResumeLayout(False)
        Me.PnlAmount.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
