Imports NewTexBoxControl.BISPLTextBox
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class FrmAdjustWallet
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
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PnlBorder As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblReport As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents LblWait As System.Windows.Forms.Label
    Friend WithEvents TxtIdNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtAmount As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtAvailBal As NewTexBoxControl.BISPLTextBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents TxtPassword As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtRemainBal As NewTexBoxControl.BISPLTextBox
    Friend WithEvents TxtIBCName As NewTexBoxControl.BISPLTextBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAdjustWallet))
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtIdNo = New NewTexBoxControl.BISPLTextBox
        Me.TxtPassword = New NewTexBoxControl.BISPLTextBox
        Me.PnlBorder = New System.Windows.Forms.Panel
        Me.TxtRemainBal = New NewTexBoxControl.BISPLTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.BtnSave = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        Me.TxtAvailBal = New NewTexBoxControl.BISPLTextBox
        Me.LblWait = New System.Windows.Forms.Label
        Me.TxtAmount = New NewTexBoxControl.BISPLTextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.TxtIBCName = New NewTexBoxControl.BISPLTextBox
        Me.lblReport = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.Label17 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.PnlBorder.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(40, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 16)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Enter Id No."
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(306, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 16)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Enter Password"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(302, 132)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(123, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Available Balance"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(40, 98)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 16)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "IBC Name"
        '
        'TxtIdNo
        '
        Me.TxtIdNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FreeText
        Me.TxtIdNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Disable
        Me.TxtIdNo.EnterColor = System.Drawing.Color.Empty
        Me.TxtIdNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Disable
        Me.TxtIdNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtIdNo.LeaveColor = System.Drawing.Color.Empty
        Me.TxtIdNo.Location = New System.Drawing.Point(144, 64)
        Me.TxtIdNo.MyText = Nothing
        Me.TxtIdNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtIdNo.Name = "TxtIdNo"
        Me.TxtIdNo.SecurityCode = Nothing
        Me.TxtIdNo.Size = New System.Drawing.Size(152, 22)
        Me.TxtIdNo.TabIndex = 1
        '
        'TxtPassword
        '
        Me.TxtPassword.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FreeText
        Me.TxtPassword.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.EnableBlank
        Me.TxtPassword.EnterColor = System.Drawing.Color.Empty
        Me.TxtPassword.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Disable
        Me.TxtPassword.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtPassword.LeaveColor = System.Drawing.Color.Empty
        Me.TxtPassword.Location = New System.Drawing.Point(424, 64)
        Me.TxtPassword.MyText = Nothing
        Me.TxtPassword.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtPassword.Name = "TxtPassword"
        Me.TxtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtPassword.SecurityCode = Nothing
        Me.TxtPassword.Size = New System.Drawing.Size(144, 22)
        Me.TxtPassword.TabIndex = 2
        '
        'PnlBorder
        '
        Me.PnlBorder.BackColor = System.Drawing.SystemColors.Control
        Me.PnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlBorder.Controls.Add(Me.TxtRemainBal)
        Me.PnlBorder.Controls.Add(Me.Label1)
        Me.PnlBorder.Controls.Add(Me.BtnSave)
        Me.PnlBorder.Controls.Add(Me.BtnExit)
        Me.PnlBorder.Controls.Add(Me.TxtAvailBal)
        Me.PnlBorder.Controls.Add(Me.LblWait)
        Me.PnlBorder.Controls.Add(Me.TxtAmount)
        Me.PnlBorder.Controls.Add(Me.Label18)
        Me.PnlBorder.Controls.Add(Me.TxtIBCName)
        Me.PnlBorder.Controls.Add(Me.lblReport)
        Me.PnlBorder.Controls.Add(Me.Label9)
        Me.PnlBorder.Controls.Add(Me.TxtIdNo)
        Me.PnlBorder.Controls.Add(Me.TxtPassword)
        Me.PnlBorder.Controls.Add(Me.Label2)
        Me.PnlBorder.Controls.Add(Me.Label3)
        Me.PnlBorder.Controls.Add(Me.Label5)
        Me.PnlBorder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlBorder.Location = New System.Drawing.Point(0, 0)
        Me.PnlBorder.Name = "PnlBorder"
        Me.PnlBorder.Size = New System.Drawing.Size(656, 232)
        Me.PnlBorder.TabIndex = 0
        '
        'TxtRemainBal
        '
        Me.TxtRemainBal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtRemainBal.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FreeText
        Me.TxtRemainBal.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Disable
        Me.TxtRemainBal.Enabled = False
        Me.TxtRemainBal.EnterColor = System.Drawing.Color.Empty
        Me.TxtRemainBal.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Disable
        Me.TxtRemainBal.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtRemainBal.LeaveColor = System.Drawing.Color.Empty
        Me.TxtRemainBal.Location = New System.Drawing.Point(424, 160)
        Me.TxtRemainBal.MyText = Nothing
        Me.TxtRemainBal.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtRemainBal.Name = "TxtRemainBal"
        Me.TxtRemainBal.SecurityCode = Nothing
        Me.TxtRemainBal.Size = New System.Drawing.Size(144, 22)
        Me.TxtRemainBal.TabIndex = 8791
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(303, 163)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 13)
        Me.Label1.TabIndex = 8790
        Me.Label1.Text = "Remain. Balance"
        '
        'BtnSave
        '
        Me.BtnSave.BackgroundImage = CType(resources.GetObject("BtnSave.BackgroundImage"), System.Drawing.Image)
        Me.BtnSave.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave.Location = New System.Drawing.Point(144, 192)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(88, 24)
        Me.BtnSave.TabIndex = 4
        Me.BtnSave.Text = "Save"
        '
        'BtnExit
        '
        Me.BtnExit.BackgroundImage = CType(resources.GetObject("BtnExit.BackgroundImage"), System.Drawing.Image)
        Me.BtnExit.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExit.Location = New System.Drawing.Point(240, 192)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(88, 24)
        Me.BtnExit.TabIndex = 5
        Me.BtnExit.Text = "Exit"
        '
        'TxtAvailBal
        '
        Me.TxtAvailBal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtAvailBal.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FreeText
        Me.TxtAvailBal.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Disable
        Me.TxtAvailBal.Enabled = False
        Me.TxtAvailBal.EnterColor = System.Drawing.Color.Empty
        Me.TxtAvailBal.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Disable
        Me.TxtAvailBal.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtAvailBal.LeaveColor = System.Drawing.Color.Empty
        Me.TxtAvailBal.Location = New System.Drawing.Point(424, 128)
        Me.TxtAvailBal.MyText = Nothing
        Me.TxtAvailBal.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtAvailBal.Name = "TxtAvailBal"
        Me.TxtAvailBal.SecurityCode = Nothing
        Me.TxtAvailBal.Size = New System.Drawing.Size(144, 22)
        Me.TxtAvailBal.TabIndex = 8789
        '
        'LblWait
        '
        Me.LblWait.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblWait.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblWait.ForeColor = System.Drawing.Color.White
        Me.LblWait.Location = New System.Drawing.Point(544, 8)
        Me.LblWait.Name = "LblWait"
        Me.LblWait.Size = New System.Drawing.Size(96, 16)
        Me.LblWait.TabIndex = 113
        Me.LblWait.Text = "Please Wait..."
        Me.LblWait.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblWait.Visible = False
        '
        'TxtAmount
        '
        Me.TxtAmount.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Double
        Me.TxtAmount.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Disable
        Me.TxtAmount.EnterColor = System.Drawing.Color.Empty
        Me.TxtAmount.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Disable
        Me.TxtAmount.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtAmount.LeaveColor = System.Drawing.Color.Empty
        Me.TxtAmount.Location = New System.Drawing.Point(144, 128)
        Me.TxtAmount.MyText = Nothing
        Me.TxtAmount.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtAmount.Name = "TxtAmount"
        Me.TxtAmount.SecurityCode = Nothing
        Me.TxtAmount.Size = New System.Drawing.Size(153, 22)
        Me.TxtAmount.TabIndex = 3
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(40, 130)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(96, 16)
        Me.Label18.TabIndex = 107
        Me.Label18.Text = "Enter Amount"
        '
        'TxtIBCName
        '
        Me.TxtIBCName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtIBCName.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.FreeText
        Me.TxtIBCName.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Disable
        Me.TxtIBCName.Enabled = False
        Me.TxtIBCName.EnterColor = System.Drawing.Color.Empty
        Me.TxtIBCName.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Disable
        Me.TxtIBCName.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.TxtIBCName.LeaveColor = System.Drawing.Color.Empty
        Me.TxtIBCName.Location = New System.Drawing.Point(144, 96)
        Me.TxtIBCName.MyText = Nothing
        Me.TxtIBCName.MyTextBoxColor = System.Drawing.Color.Empty
        Me.TxtIBCName.Name = "TxtIBCName"
        Me.TxtIBCName.SecurityCode = Nothing
        Me.TxtIBCName.Size = New System.Drawing.Size(424, 22)
        Me.TxtIBCName.TabIndex = 106
        '
        'lblReport
        '
        Me.lblReport.BackColor = System.Drawing.Color.CornflowerBlue
        Me.lblReport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblReport.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReport.ForeColor = System.Drawing.Color.White
        Me.lblReport.Location = New System.Drawing.Point(-8, -2)
        Me.lblReport.Name = "lblReport"
        Me.lblReport.Size = New System.Drawing.Size(688, 34)
        Me.lblReport.TabIndex = 26
        Me.lblReport.Text = "Veldato Money Encashment"
        Me.lblReport.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(328, 208)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 16)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "To Date"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(328, 184)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(81, 16)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "Offer Status"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(328, 160)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(32, 16)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "PV"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(328, 128)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(40, 16)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "DP"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(32, 184)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 16)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "Qty"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(32, 160)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(64, 16)
        Me.Label15.TabIndex = 18
        Me.Label15.Text = "BV"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(32, 96)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(104, 16)
        Me.Label16.TabIndex = 100
        Me.Label16.Text = "Select Product"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd-MMM-yyyy"
        Me.DateTimePicker1.Enabled = False
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(416, 208)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(153, 21)
        Me.DateTimePicker1.TabIndex = 34
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(32, 128)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(40, 16)
        Me.Label17.TabIndex = 17
        Me.Label17.Text = "MRP"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Location = New System.Drawing.Point(136, 96)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(432, 21)
        Me.ComboBox1.TabIndex = 26
        Me.ComboBox1.Tag = "1"
        '
        'FrmAdjustWallet
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(656, 232)
        Me.Controls.Add(Me.PnlBorder)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.ComboBox1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "FrmAdjustWallet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Report Offer Product"
        Me.PnlBorder.ResumeLayout(False)
        Me.PnlBorder.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
