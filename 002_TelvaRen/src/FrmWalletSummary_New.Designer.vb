<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmWalletSummary_New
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pnlBorder = New System.Windows.Forms.Panel()
        Me.pnlControls = New System.Windows.Forms.Panel()
        Me.TxtTotalSale = New NewTexBoxControl.BISPLTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtPayoutIncentive = New NewTexBoxControl.BISPLTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtDrBal = New NewTexBoxControl.BISPLTextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TxtBalPVoucher = New NewTexBoxControl.BISPLTextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TxtBalEMoney = New NewTexBoxControl.BISPLTextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtBalTotalAmt = New NewTexBoxControl.BISPLTextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Lable19 = New System.Windows.Forms.Label()
        Me.txtAvalBal = New NewTexBoxControl.BISPLTextBox()
        Me.TxtBalCDisc = New NewTexBoxControl.BISPLTextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtCrLimit = New NewTexBoxControl.BISPLTextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtBal = New NewTexBoxControl.BISPLTextBox()
        Me.LblSep1 = New System.Windows.Forms.Label()
        Me.LblShaddo = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlBorder.SuspendLayout()
        Me.pnlControls.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBorder
        '
        Me.pnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBorder.Controls.Add(Me.pnlControls)
        Me.pnlBorder.Controls.Add(Me.lblHeader)
        Me.pnlBorder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBorder.Location = New System.Drawing.Point(0, 0)
        Me.pnlBorder.Name = "pnlBorder"
        Me.pnlBorder.Size = New System.Drawing.Size(504, 400)
        Me.pnlBorder.TabIndex = 0
        '
        'pnlControls
        '
        Me.pnlControls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlControls.Controls.Add(Me.TxtTotalSale)
        Me.pnlControls.Controls.Add(Me.Label2)
        Me.pnlControls.Controls.Add(Me.Label3)
        Me.pnlControls.Controls.Add(Me.TxtPayoutIncentive)
        Me.pnlControls.Controls.Add(Me.Label1)
        Me.pnlControls.Controls.Add(Me.TxtDrBal)
        Me.pnlControls.Controls.Add(Me.Label23)
        Me.pnlControls.Controls.Add(Me.Label24)
        Me.pnlControls.Controls.Add(Me.TxtBalPVoucher)
        Me.pnlControls.Controls.Add(Me.Label22)
        Me.pnlControls.Controls.Add(Me.TxtBalEMoney)
        Me.pnlControls.Controls.Add(Me.Label21)
        Me.pnlControls.Controls.Add(Me.TxtBalTotalAmt)
        Me.pnlControls.Controls.Add(Me.Label20)
        Me.pnlControls.Controls.Add(Me.Lable19)
        Me.pnlControls.Controls.Add(Me.txtAvalBal)
        Me.pnlControls.Controls.Add(Me.TxtBalCDisc)
        Me.pnlControls.Controls.Add(Me.Label18)
        Me.pnlControls.Controls.Add(Me.txtCrLimit)
        Me.pnlControls.Controls.Add(Me.Label17)
        Me.pnlControls.Controls.Add(Me.txtBal)
        Me.pnlControls.Controls.Add(Me.LblSep1)
        Me.pnlControls.Controls.Add(Me.LblShaddo)
        Me.pnlControls.Location = New System.Drawing.Point(-1, 40)
        Me.pnlControls.Name = "pnlControls"
        Me.pnlControls.Size = New System.Drawing.Size(593, 360)
        Me.pnlControls.TabIndex = 1
        '
        'TxtTotalSale
        '
        Me.TxtTotalSale.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtTotalSale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTotalSale.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtTotalSale.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtTotalSale.EnterColor = System.Drawing.Color.Empty
        Me.TxtTotalSale.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Yes
        Me.TxtTotalSale.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtTotalSale.LeaveColor = System.Drawing.Color.Empty
        Me.TxtTotalSale.Location = New System.Drawing.Point(208, 256)
        Me.TxtTotalSale.MyText = Nothing
        Me.TxtTotalSale.MyTextBoxColor = System.Drawing.Color.White
        Me.TxtTotalSale.Name = "TxtTotalSale"
        Me.TxtTotalSale.ReadOnly = True
        Me.TxtTotalSale.SecurityCode = Nothing
        Me.TxtTotalSale.Size = New System.Drawing.Size(168, 22)
        Me.TxtTotalSale.TabIndex = 24553
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(101, 257)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 13)
        Me.Label2.TabIndex = 24552
        Me.Label2.Text = "Total Sale (-)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(80, 130)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(118, 13)
        Me.Label3.TabIndex = 24550
        Me.Label3.Text = "Payout Incentive"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtPayoutIncentive
        '
        Me.TxtPayoutIncentive.BackColor = System.Drawing.SystemColors.Info
        Me.TxtPayoutIncentive.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPayoutIncentive.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtPayoutIncentive.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtPayoutIncentive.EnterColor = System.Drawing.Color.Empty
        Me.TxtPayoutIncentive.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Yes
        Me.TxtPayoutIncentive.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPayoutIncentive.LeaveColor = System.Drawing.Color.Empty
        Me.TxtPayoutIncentive.Location = New System.Drawing.Point(208, 128)
        Me.TxtPayoutIncentive.MyText = Nothing
        Me.TxtPayoutIncentive.MyTextBoxColor = System.Drawing.Color.White
        Me.TxtPayoutIncentive.Name = "TxtPayoutIncentive"
        Me.TxtPayoutIncentive.ReadOnly = True
        Me.TxtPayoutIncentive.SecurityCode = Nothing
        Me.TxtPayoutIncentive.Size = New System.Drawing.Size(168, 22)
        Me.TxtPayoutIncentive.TabIndex = 24551
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SlateGray
        Me.Label1.Location = New System.Drawing.Point(19, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(440, 31)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Veldato Money,Product Voucher && Coupon Discount From 01-Jan-2012 to Till Date."
        '
        'TxtDrBal
        '
        Me.TxtDrBal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtDrBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDrBal.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtDrBal.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtDrBal.EnterColor = System.Drawing.Color.Empty
        Me.TxtDrBal.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Yes
        Me.TxtDrBal.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtDrBal.LeaveColor = System.Drawing.Color.Empty
        Me.TxtDrBal.Location = New System.Drawing.Point(208, 232)
        Me.TxtDrBal.MyText = Nothing
        Me.TxtDrBal.MyTextBoxColor = System.Drawing.Color.White
        Me.TxtDrBal.Name = "TxtDrBal"
        Me.TxtDrBal.ReadOnly = True
        Me.TxtDrBal.SecurityCode = Nothing
        Me.TxtDrBal.Size = New System.Drawing.Size(168, 22)
        Me.TxtDrBal.TabIndex = 15065
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(84, 84)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(114, 13)
        Me.Label23.TabIndex = 15070
        Me.Label23.Text = "Product Voucher"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(81, 108)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(115, 13)
        Me.Label24.TabIndex = 15072
        Me.Label24.Text = "Coupon Discount"
        '
        'TxtBalPVoucher
        '
        Me.TxtBalPVoucher.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtBalPVoucher.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBalPVoucher.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtBalPVoucher.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtBalPVoucher.EnterColor = System.Drawing.Color.Empty
        Me.TxtBalPVoucher.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Yes
        Me.TxtBalPVoucher.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtBalPVoucher.LeaveColor = System.Drawing.Color.Empty
        Me.TxtBalPVoucher.Location = New System.Drawing.Point(208, 80)
        Me.TxtBalPVoucher.MyText = Nothing
        Me.TxtBalPVoucher.MyTextBoxColor = System.Drawing.Color.White
        Me.TxtBalPVoucher.Name = "TxtBalPVoucher"
        Me.TxtBalPVoucher.ReadOnly = True
        Me.TxtBalPVoucher.SecurityCode = Nothing
        Me.TxtBalPVoucher.Size = New System.Drawing.Size(168, 22)
        Me.TxtBalPVoucher.TabIndex = 15071
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(114, 61)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(84, 13)
        Me.Label22.TabIndex = 15068
        Me.Label22.Text = "Veldato Money"
        '
        'TxtBalEMoney
        '
        Me.TxtBalEMoney.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtBalEMoney.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBalEMoney.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtBalEMoney.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtBalEMoney.EnterColor = System.Drawing.Color.Empty
        Me.TxtBalEMoney.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Yes
        Me.TxtBalEMoney.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtBalEMoney.LeaveColor = System.Drawing.Color.Empty
        Me.TxtBalEMoney.Location = New System.Drawing.Point(208, 56)
        Me.TxtBalEMoney.MyText = Nothing
        Me.TxtBalEMoney.MyTextBoxColor = System.Drawing.Color.White
        Me.TxtBalEMoney.Name = "TxtBalEMoney"
        Me.TxtBalEMoney.ReadOnly = True
        Me.TxtBalEMoney.SecurityCode = Nothing
        Me.TxtBalEMoney.Size = New System.Drawing.Size(168, 22)
        Me.TxtBalEMoney.TabIndex = 555
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(102, 211)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(94, 13)
        Me.Label21.TabIndex = 15066
        Me.Label21.Text = "Total Amount"
        '
        'TxtBalTotalAmt
        '
        Me.TxtBalTotalAmt.BackColor = System.Drawing.SystemColors.Info
        Me.TxtBalTotalAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBalTotalAmt.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtBalTotalAmt.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtBalTotalAmt.EnterColor = System.Drawing.Color.Empty
        Me.TxtBalTotalAmt.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Yes
        Me.TxtBalTotalAmt.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBalTotalAmt.LeaveColor = System.Drawing.Color.Empty
        Me.TxtBalTotalAmt.Location = New System.Drawing.Point(208, 208)
        Me.TxtBalTotalAmt.MyText = Nothing
        Me.TxtBalTotalAmt.MyTextBoxColor = System.Drawing.Color.White
        Me.TxtBalTotalAmt.Name = "TxtBalTotalAmt"
        Me.TxtBalTotalAmt.ReadOnly = True
        Me.TxtBalTotalAmt.SecurityCode = Nothing
        Me.TxtBalTotalAmt.Size = New System.Drawing.Size(168, 22)
        Me.TxtBalTotalAmt.TabIndex = 15067
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(39, 234)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(159, 13)
        Me.Label20.TabIndex = 601
        Me.Label20.Text = "Upto Date Debit Bal. (-)"
        '
        'Lable19
        '
        Me.Lable19.AutoSize = True
        Me.Lable19.BackColor = System.Drawing.Color.Transparent
        Me.Lable19.Font = New System.Drawing.Font("Verdana", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lable19.Location = New System.Drawing.Point(48, 298)
        Me.Lable19.Name = "Lable19"
        Me.Lable19.Size = New System.Drawing.Size(148, 14)
        Me.Lable19.TabIndex = 599
        Me.Lable19.Text = "Available Balance >>"
        '
        'txtAvalBal
        '
        Me.txtAvalBal.BackColor = System.Drawing.SystemColors.Info
        Me.txtAvalBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAvalBal.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.txtAvalBal.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtAvalBal.EnterColor = System.Drawing.Color.Empty
        Me.txtAvalBal.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Yes
        Me.txtAvalBal.Font = New System.Drawing.Font("Verdana", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAvalBal.LeaveColor = System.Drawing.Color.Empty
        Me.txtAvalBal.Location = New System.Drawing.Point(208, 296)
        Me.txtAvalBal.MyText = Nothing
        Me.txtAvalBal.MyTextBoxColor = System.Drawing.Color.White
        Me.txtAvalBal.Name = "txtAvalBal"
        Me.txtAvalBal.ReadOnly = True
        Me.txtAvalBal.SecurityCode = Nothing
        Me.txtAvalBal.Size = New System.Drawing.Size(168, 22)
        Me.txtAvalBal.TabIndex = 24544
        '
        'TxtBalCDisc
        '
        Me.TxtBalCDisc.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtBalCDisc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBalCDisc.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.TxtBalCDisc.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.TxtBalCDisc.EnterColor = System.Drawing.Color.Empty
        Me.TxtBalCDisc.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Yes
        Me.TxtBalCDisc.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtBalCDisc.LeaveColor = System.Drawing.Color.Empty
        Me.TxtBalCDisc.Location = New System.Drawing.Point(208, 104)
        Me.TxtBalCDisc.MyText = Nothing
        Me.TxtBalCDisc.MyTextBoxColor = System.Drawing.Color.White
        Me.TxtBalCDisc.Name = "TxtBalCDisc"
        Me.TxtBalCDisc.ReadOnly = True
        Me.TxtBalCDisc.SecurityCode = Nothing
        Me.TxtBalCDisc.Size = New System.Drawing.Size(168, 22)
        Me.TxtBalCDisc.TabIndex = 15073
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(79, 188)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(119, 13)
        Me.Label18.TabIndex = 597
        Me.Label18.Text = "Total Credit Limit"
        '
        'txtCrLimit
        '
        Me.txtCrLimit.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtCrLimit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCrLimit.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.txtCrLimit.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtCrLimit.EnterColor = System.Drawing.Color.Empty
        Me.txtCrLimit.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Yes
        Me.txtCrLimit.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtCrLimit.LeaveColor = System.Drawing.Color.Empty
        Me.txtCrLimit.Location = New System.Drawing.Point(208, 184)
        Me.txtCrLimit.MyText = Nothing
        Me.txtCrLimit.MyTextBoxColor = System.Drawing.Color.White
        Me.txtCrLimit.Name = "txtCrLimit"
        Me.txtCrLimit.ReadOnly = True
        Me.txtCrLimit.SecurityCode = Nothing
        Me.txtCrLimit.Size = New System.Drawing.Size(168, 22)
        Me.txtCrLimit.TabIndex = 598
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(59, 164)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(142, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Upto Date Credit Bal."
        '
        'txtBal
        '
        Me.txtBal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBal.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AlphaNumeric
        Me.txtBal.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtBal.EnterColor = System.Drawing.Color.Empty
        Me.txtBal.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Yes
        Me.txtBal.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtBal.LeaveColor = System.Drawing.Color.Empty
        Me.txtBal.Location = New System.Drawing.Point(208, 160)
        Me.txtBal.MyText = Nothing
        Me.txtBal.MyTextBoxColor = System.Drawing.Color.White
        Me.txtBal.Name = "txtBal"
        Me.txtBal.ReadOnly = True
        Me.txtBal.SecurityCode = Nothing
        Me.txtBal.Size = New System.Drawing.Size(168, 22)
        Me.txtBal.TabIndex = 596
        '
        'LblSep1
        '
        Me.LblSep1.BackColor = System.Drawing.Color.Transparent
        Me.LblSep1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSep1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSep1.Location = New System.Drawing.Point(-16, 0)
        Me.LblSep1.Name = "LblSep1"
        Me.LblSep1.Size = New System.Drawing.Size(632, 3)
        Me.LblSep1.TabIndex = 15074
        '
        'LblShaddo
        '
        Me.LblShaddo.BackColor = System.Drawing.Color.Black
        Me.LblShaddo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblShaddo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblShaddo.Location = New System.Drawing.Point(209, 296)
        Me.LblShaddo.Name = "LblShaddo"
        Me.LblShaddo.Size = New System.Drawing.Size(169, 23)
        Me.LblShaddo.TabIndex = 24545
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.CornflowerBlue
        Me.lblHeader.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.White
        Me.lblHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(504, 40)
        Me.lblHeader.TabIndex = 0
        Me.lblHeader.Text = "New Wallet Summary "
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmWalletSummary_New
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(504, 400)
        Me.Controls.Add(Me.pnlBorder)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmWalletSummary_New"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmBillRecv"
        Me.pnlBorder.ResumeLayout(False)
        Me.pnlControls.ResumeLayout(False)
        Me.pnlControls.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlBorder As System.Windows.Forms.Panel
    Friend WithEvents pnlControls As System.Windows.Forms.Panel
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LblSep1 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TxtBalCDisc As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TxtBalPVoucher As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TxtBalEMoney As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtBalTotalAmt As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Lable19 As System.Windows.Forms.Label
    Friend WithEvents txtAvalBal As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtDrBal As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtCrLimit As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtBal As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblShaddo As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtPayoutIncentive As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalSale As NewTexBoxControl.BISPLTextBox
End Class
