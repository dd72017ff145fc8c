<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrderRecv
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

    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlBorder As System.Windows.Forms.Panel
    Friend WithEvents pnlControls As System.Windows.Forms.Panel
    Friend WithEvents dtInward As FlexCell.Grid
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents txtTotKitBv As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtTotBv As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents PnlAmount As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtTotalAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtTax As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtRndOff As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtPayable As NewTexBoxControl.BISPLTextBox
    Friend WithEvents pnlButton As System.Windows.Forms.Panel
    Friend WithEvents cmbSave As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents dtGR As FlexCell.Grid
    Friend WithEvents pnlBalance As System.Windows.Forms.Panel
    Friend WithEvents Lable19 As System.Windows.Forms.Label
    Friend WithEvents txtAvalBal As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtCrLimit As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtBal As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PnlExtra As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BisplTextBox1 As NewTexBoxControl.BISPLTextBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOrderRecv))
        Me.pnlBorder = New System.Windows.Forms.Panel
        Me.pnlControls = New System.Windows.Forms.Panel
        Me.dtInward = New FlexCell.Grid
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
        Me.BisplTextBox1 = New NewTexBoxControl.BISPLTextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtGR = New FlexCell.Grid
        Me.lblHeader = New System.Windows.Forms.Label
        Me.PnlExtra = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.pnlBalance = New System.Windows.Forms.Panel
        Me.Lable19 = New System.Windows.Forms.Label
        Me.txtAvalBal = New NewTexBoxControl.BISPLTextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtCrLimit = New NewTexBoxControl.BISPLTextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtBal = New NewTexBoxControl.BISPLTextBox
        Me.pnlBorder.SuspendLayout()
        Me.pnlControls.SuspendLayout()
        Me.pnlButton.SuspendLayout()
        Me.PnlAmount.SuspendLayout()
        Me.PnlExtra.SuspendLayout()
        Me.pnlBalance.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBorder
        '
        Me.pnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBorder.Controls.Add(Me.pnlControls)
        Me.pnlBorder.Controls.Add(Me.lblHeader)
        Me.pnlBorder.Location = New System.Drawing.Point(0, 0)
        Me.pnlBorder.Name = "pnlBorder"
        Me.pnlBorder.Size = New System.Drawing.Size(1020, 680)
        Me.pnlBorder.TabIndex = 0
        '
        'pnlControls
        '
        Me.pnlControls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlControls.Controls.Add(Me.dtInward)
        Me.pnlControls.Controls.Add(Me.pnlButton)
        Me.pnlControls.Controls.Add(Me.PnlAmount)
        Me.pnlControls.Controls.Add(Me.dtGR)
        Me.pnlControls.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlControls.Location = New System.Drawing.Point(-1, 40)
        Me.pnlControls.Name = "pnlControls"
        Me.pnlControls.Size = New System.Drawing.Size(1065, 559)
        Me.pnlControls.TabIndex = 1
        '
        'dtInward
        '
        Me.dtInward.BorderStyle = FlexCell.Grid.BorderStyleEnum.FixedSingle
        Me.dtInward.CheckedImage = CType(resources.GetObject("dtInward.CheckedImage"), System.Drawing.Bitmap)
        Me.dtInward.Cols = 10
        Me.dtInward.DefaultFont = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtInward.DisplayRowNumber = True
        Me.dtInward.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtInward.Location = New System.Drawing.Point(8, 176)
        Me.dtInward.Name = "dtInward"
        Me.dtInward.NullText = "0"
        Me.dtInward.Rows = 2
        Me.dtInward.Size = New System.Drawing.Size(1024, 176)
        Me.dtInward.TabIndex = 16
        Me.dtInward.UncheckedImage = CType(resources.GetObject("dtInward.UncheckedImage"), System.Drawing.Bitmap)
        '
        'pnlButton
        '
        Me.pnlButton.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlButton.Controls.Add(Me.cmdExit)
        Me.pnlButton.Controls.Add(Me.cmbSave)
        Me.pnlButton.Location = New System.Drawing.Point(320, 504)
        Me.pnlButton.Name = "pnlButton"
        Me.pnlButton.Size = New System.Drawing.Size(184, 40)
        Me.pnlButton.TabIndex = 600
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
        Me.PnlAmount.Controls.Add(Me.BisplTextBox1)
        Me.PnlAmount.Controls.Add(Me.Label3)
        Me.PnlAmount.Location = New System.Drawing.Point(8, 361)
        Me.PnlAmount.Name = "PnlAmount"
        Me.PnlAmount.Size = New System.Drawing.Size(304, 183)
        Me.PnlAmount.TabIndex = 599
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(14, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(94, 13)
        Me.Label11.TabIndex = 601
        Me.Label11.Text = "Total Amount"
        '
        'txtTotalAmt
        '
        Me.txtTotalAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.LeftJustified
        Me.txtTotalAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.NotRequired
        Me.txtTotalAmt.EnterColor = System.Drawing.Color.Empty
        Me.txtTotalAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtTotalAmt.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtTotalAmt.LeaveColor = System.Drawing.Color.Empty
        Me.txtTotalAmt.Location = New System.Drawing.Point(136, 56)
        Me.txtTotalAmt.MyText = Nothing
        Me.txtTotalAmt.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtTotalAmt.Name = "txtTotalAmt"
        Me.txtTotalAmt.SecurityCode = Nothing
        Me.txtTotalAmt.Size = New System.Drawing.Size(136, 22)
        Me.txtTotalAmt.TabIndex = 602
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(14, 80)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(122, 13)
        Me.Label12.TabIndex = 599
        Me.Label12.Text = "Total Tax Amount"
        '
        'txtTax
        '
        Me.txtTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTax.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.LeftJustified
        Me.txtTax.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.NotRequired
        Me.txtTax.EnterColor = System.Drawing.Color.Empty
        Me.txtTax.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtTax.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtTax.LeaveColor = System.Drawing.Color.Empty
        Me.txtTax.Location = New System.Drawing.Point(136, 80)
        Me.txtTax.MyText = Nothing
        Me.txtTax.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtTax.Name = "txtTax"
        Me.txtTax.SecurityCode = Nothing
        Me.txtTax.Size = New System.Drawing.Size(80, 22)
        Me.txtTax.TabIndex = 600
        '
        'txtTotKitBv
        '
        Me.txtTotKitBv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotKitBv.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.LeftJustified
        Me.txtTotKitBv.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.NotRequired
        Me.txtTotKitBv.EnterColor = System.Drawing.Color.Empty
        Me.txtTotKitBv.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtTotKitBv.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtTotKitBv.LeaveColor = System.Drawing.Color.Empty
        Me.txtTotKitBv.Location = New System.Drawing.Point(136, 32)
        Me.txtTotKitBv.MyText = Nothing
        Me.txtTotKitBv.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtTotKitBv.Name = "txtTotKitBv"
        Me.txtTotKitBv.SecurityCode = Nothing
        Me.txtTotKitBv.Size = New System.Drawing.Size(136, 22)
        Me.txtTotKitBv.TabIndex = 598
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(14, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(68, 13)
        Me.Label15.TabIndex = 595
        Me.Label15.Text = "Total B.V."
        '
        'txtTotBv
        '
        Me.txtTotBv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotBv.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.LeftJustified
        Me.txtTotBv.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.NotRequired
        Me.txtTotBv.EnterColor = System.Drawing.Color.Empty
        Me.txtTotBv.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtTotBv.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtTotBv.LeaveColor = System.Drawing.Color.Empty
        Me.txtTotBv.Location = New System.Drawing.Point(136, 8)
        Me.txtTotBv.MyText = Nothing
        Me.txtTotBv.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtTotBv.Name = "txtTotBv"
        Me.txtTotBv.SecurityCode = Nothing
        Me.txtTotBv.Size = New System.Drawing.Size(136, 22)
        Me.txtTotBv.TabIndex = 596
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(14, 32)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(89, 13)
        Me.Label16.TabIndex = 597
        Me.Label16.Text = "Total Kit B.V."
        '
        'txtRndOff
        '
        Me.txtRndOff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRndOff.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.LeftJustified
        Me.txtRndOff.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.NotRequired
        Me.txtRndOff.EnterColor = System.Drawing.Color.Empty
        Me.txtRndOff.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtRndOff.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtRndOff.LeaveColor = System.Drawing.Color.Empty
        Me.txtRndOff.Location = New System.Drawing.Point(136, 104)
        Me.txtRndOff.MyText = Nothing
        Me.txtRndOff.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtRndOff.Name = "txtRndOff"
        Me.txtRndOff.SecurityCode = Nothing
        Me.txtRndOff.Size = New System.Drawing.Size(80, 22)
        Me.txtRndOff.TabIndex = 279
        '
        'txtPayable
        '
        Me.txtPayable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPayable.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.LeftJustified
        Me.txtPayable.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.NotRequired
        Me.txtPayable.EnterColor = System.Drawing.Color.Empty
        Me.txtPayable.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtPayable.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtPayable.LeaveColor = System.Drawing.Color.Empty
        Me.txtPayable.Location = New System.Drawing.Point(136, 152)
        Me.txtPayable.MyText = Nothing
        Me.txtPayable.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtPayable.Name = "txtPayable"
        Me.txtPayable.SecurityCode = Nothing
        Me.txtPayable.Size = New System.Drawing.Size(136, 22)
        Me.txtPayable.TabIndex = 276
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(16, 152)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(85, 13)
        Me.Label13.TabIndex = 277
        Me.Label13.Text = "Net Payable"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(14, 104)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(54, 13)
        Me.Label14.TabIndex = 278
        Me.Label14.Text = "Rnd Off"
        '
        'BisplTextBox1
        '
        Me.BisplTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BisplTextBox1.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.LeftJustified
        Me.BisplTextBox1.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Required
        Me.BisplTextBox1.EnterColor = System.Drawing.Color.Empty
        Me.BisplTextBox1.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.BisplTextBox1.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.BisplTextBox1.LeaveColor = System.Drawing.Color.Empty
        Me.BisplTextBox1.Location = New System.Drawing.Point(136, 128)
        Me.BisplTextBox1.MyText = Nothing
        Me.BisplTextBox1.MyTextBoxColor = System.Drawing.Color.Empty
        Me.BisplTextBox1.Name = "BisplTextBox1"
        Me.BisplTextBox1.SecurityCode = Nothing
        Me.BisplTextBox1.Size = New System.Drawing.Size(136, 22)
        Me.BisplTextBox1.TabIndex = 818
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(14, 128)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(94, 13)
        Me.Label3.TabIndex = 819
        Me.Label3.Text = "Total Amount"
        '
        'dtGR
        '
        Me.dtGR.BorderStyle = FlexCell.Grid.BorderStyleEnum.FixedSingle
        Me.dtGR.CheckedImage = CType(resources.GetObject("dtGR.CheckedImage"), System.Drawing.Bitmap)
        Me.dtGR.Cols = 11
        Me.dtGR.DefaultFont = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtGR.DisplayRowNumber = True
        Me.dtGR.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtGR.Location = New System.Drawing.Point(8, 8)
        Me.dtGR.Name = "dtGR"
        Me.dtGR.NullText = "0"
        Me.dtGR.Rows = 2
        Me.dtGR.Size = New System.Drawing.Size(792, 160)
        Me.dtGR.TabIndex = 594
        Me.dtGR.UncheckedImage = CType(resources.GetObject("dtGR.UncheckedImage"), System.Drawing.Bitmap)
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.lblHeader.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblHeader.Location = New System.Drawing.Point(-2, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(1066, 40)
        Me.lblHeader.TabIndex = 0
        Me.lblHeader.Text = "Label1"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PnlExtra
        '
        Me.PnlExtra.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlExtra.Controls.Add(Me.Label1)
        Me.PnlExtra.Controls.Add(Me.pnlBalance)
        Me.PnlExtra.Location = New System.Drawing.Point(808, 41)
        Me.PnlExtra.Name = "PnlExtra"
        Me.PnlExtra.Size = New System.Drawing.Size(212, 167)
        Me.PnlExtra.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 16)
        Me.Label1.TabIndex = 599
        Me.Label1.Text = "Balance Info."
        '
        'pnlBalance
        '
        Me.pnlBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBalance.Controls.Add(Me.Lable19)
        Me.pnlBalance.Controls.Add(Me.txtAvalBal)
        Me.pnlBalance.Controls.Add(Me.Label18)
        Me.pnlBalance.Controls.Add(Me.txtCrLimit)
        Me.pnlBalance.Controls.Add(Me.Label17)
        Me.pnlBalance.Controls.Add(Me.txtBal)
        Me.pnlBalance.Location = New System.Drawing.Point(-1, 32)
        Me.pnlBalance.Name = "pnlBalance"
        Me.pnlBalance.Size = New System.Drawing.Size(212, 136)
        Me.pnlBalance.TabIndex = 596
        '
        'Lable19
        '
        Me.Lable19.BackColor = System.Drawing.Color.Transparent
        Me.Lable19.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lable19.Location = New System.Drawing.Point(8, 72)
        Me.Lable19.Name = "Lable19"
        Me.Lable19.Size = New System.Drawing.Size(64, 16)
        Me.Lable19.TabIndex = 599
        Me.Lable19.Text = "Aval.Bal."
        '
        'txtAvalBal
        '
        Me.txtAvalBal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtAvalBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAvalBal.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.LeftJustified
        Me.txtAvalBal.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Required
        Me.txtAvalBal.EnterColor = System.Drawing.Color.Empty
        Me.txtAvalBal.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtAvalBal.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtAvalBal.LeaveColor = System.Drawing.Color.Empty
        Me.txtAvalBal.Location = New System.Drawing.Point(80, 72)
        Me.txtAvalBal.MyText = Nothing
        Me.txtAvalBal.MyTextBoxColor = System.Drawing.Color.White
        Me.txtAvalBal.Name = "txtAvalBal"
        Me.txtAvalBal.SecurityCode = Nothing
        Me.txtAvalBal.Size = New System.Drawing.Size(104, 22)
        Me.txtAvalBal.TabIndex = 600
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(8, 40)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(56, 16)
        Me.Label18.TabIndex = 597
        Me.Label18.Text = "Cr.Limit"
        '
        'txtCrLimit
        '
        Me.txtCrLimit.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtCrLimit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCrLimit.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.LeftJustified
        Me.txtCrLimit.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Required
        Me.txtCrLimit.EnterColor = System.Drawing.Color.Empty
        Me.txtCrLimit.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtCrLimit.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtCrLimit.LeaveColor = System.Drawing.Color.Empty
        Me.txtCrLimit.Location = New System.Drawing.Point(80, 40)
        Me.txtCrLimit.MyText = Nothing
        Me.txtCrLimit.MyTextBoxColor = System.Drawing.Color.White
        Me.txtCrLimit.Name = "txtCrLimit"
        Me.txtCrLimit.SecurityCode = Nothing
        Me.txtCrLimit.Size = New System.Drawing.Size(104, 22)
        Me.txtCrLimit.TabIndex = 598
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(8, 8)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(56, 16)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Balance"
        '
        'txtBal
        '
        Me.txtBal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBal.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.LeftJustified
        Me.txtBal.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Required
        Me.txtBal.EnterColor = System.Drawing.Color.Empty
        Me.txtBal.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtBal.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtBal.LeaveColor = System.Drawing.Color.Empty
        Me.txtBal.Location = New System.Drawing.Point(80, 8)
        Me.txtBal.MyText = Nothing
        Me.txtBal.MyTextBoxColor = System.Drawing.Color.White
        Me.txtBal.Name = "txtBal"
        Me.txtBal.SecurityCode = Nothing
        Me.txtBal.Size = New System.Drawing.Size(104, 22)
        Me.txtBal.TabIndex = 596
        '
        'frmOrderRecv
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1020, 600)
        Me.Controls.Add(Me.PnlExtra)
        Me.Controls.Add(Me.pnlBorder)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmOrderRecv"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmOrderRecv"
        Me.pnlBorder.ResumeLayout(False)
        Me.pnlControls.ResumeLayout(False)
        Me.pnlButton.ResumeLayout(False)
        Me.PnlAmount.ResumeLayout(False)
        Me.PnlAmount.PerformLayout()
        Me.PnlExtra.ResumeLayout(False)
        Me.pnlBalance.ResumeLayout(False)
        Me.pnlBalance.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
