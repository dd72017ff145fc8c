Partial Class frmnNewUser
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
    Friend WithEvents pnlBorder As System.Windows.Forms.Panel
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents pnlControls As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbBranch As System.Windows.Forms.ComboBox
    Friend WithEvents txtUserCode As NewTexBoxControl.BISPLTextBox
    Friend WithEvents lblTransportName As System.Windows.Forms.Label
    Friend WithEvents txtPwd As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents RbActiveN As System.Windows.Forms.RadioButton
    Friend WithEvents RbActiveY As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtInward As FlexCell.Grid
    Friend WithEvents txtUserName As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmnNewUser))
        Me.pnlBorder = New System.Windows.Forms.Panel
        Me.pnlControls = New System.Windows.Forms.Panel
        Me.txtUserName = New NewTexBoxControl.BISPLTextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.RbActiveN = New System.Windows.Forms.RadioButton
        Me.RbActiveY = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.txtPwd = New NewTexBoxControl.BISPLTextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtUserCode = New NewTexBoxControl.BISPLTextBox
        Me.lblTransportName = New System.Windows.Forms.Label
        Me.cmbBranch = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblHeader = New System.Windows.Forms.Label
        Me.dtInward = New FlexCell.Grid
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
        Me.pnlBorder.Size = New System.Drawing.Size(552, 272)
        Me.pnlBorder.TabIndex = 0
        '
        'pnlControls
        '
        Me.pnlControls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlControls.Controls.Add(Me.txtUserName)
        Me.pnlControls.Controls.Add(Me.Label3)
        Me.pnlControls.Controls.Add(Me.RbActiveN)
        Me.pnlControls.Controls.Add(Me.RbActiveY)
        Me.pnlControls.Controls.Add(Me.Label4)
        Me.pnlControls.Controls.Add(Me.cmdExit)
        Me.pnlControls.Controls.Add(Me.cmdSave)
        Me.pnlControls.Controls.Add(Me.txtPwd)
        Me.pnlControls.Controls.Add(Me.Label2)
        Me.pnlControls.Controls.Add(Me.txtUserCode)
        Me.pnlControls.Controls.Add(Me.lblTransportName)
        Me.pnlControls.Controls.Add(Me.cmbBranch)
        Me.pnlControls.Controls.Add(Me.Label1)
        Me.pnlControls.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlControls.Location = New System.Drawing.Point(-1, 40)
        Me.pnlControls.Name = "pnlControls"
        Me.pnlControls.Size = New System.Drawing.Size(553, 191)
        Me.pnlControls.TabIndex = 1
        '
        'txtUserName
        '
        Me.txtUserName.AcceptsReturn = True
        Me.txtUserName.AcceptsTab = True
        Me.txtUserName.BackColor = System.Drawing.Color.White
        Me.txtUserName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUserName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUserName.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AllBig
        Me.txtUserName.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtUserName.EnterColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtUserName.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtUserName.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtUserName.LeaveColor = System.Drawing.Color.Empty
        Me.txtUserName.Location = New System.Drawing.Point(184, 72)
        Me.txtUserName.MyText = Nothing
        Me.txtUserName.MyTextBoxColor = System.Drawing.Color.White
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtUserName.SecurityCode = Nothing
        Me.txtUserName.Size = New System.Drawing.Size(232, 22)
        Me.txtUserName.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(72, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 16)
        Me.Label3.TabIndex = 48
        Me.Label3.Text = "User Name"
        '
        'RbActiveN
        '
        Me.RbActiveN.BackColor = System.Drawing.Color.Transparent
        Me.RbActiveN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RbActiveN.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbActiveN.Location = New System.Drawing.Point(384, 8)
        Me.RbActiveN.Name = "RbActiveN"
        Me.RbActiveN.Size = New System.Drawing.Size(82, 25)
        Me.RbActiveN.TabIndex = 5
        Me.RbActiveN.Text = "&Deactive"
        Me.RbActiveN.UseVisualStyleBackColor = False
        Me.RbActiveN.Visible = False
        '
        'RbActiveY
        '
        Me.RbActiveY.BackColor = System.Drawing.Color.Transparent
        Me.RbActiveY.Checked = True
        Me.RbActiveY.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RbActiveY.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbActiveY.Location = New System.Drawing.Point(320, 8)
        Me.RbActiveY.Name = "RbActiveY"
        Me.RbActiveY.Size = New System.Drawing.Size(72, 24)
        Me.RbActiveY.TabIndex = 4
        Me.RbActiveY.TabStop = True
        Me.RbActiveY.Text = "&Active"
        Me.RbActiveY.UseVisualStyleBackColor = False
        Me.RbActiveY.Visible = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(264, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "Status"
        Me.Label4.Visible = False
        '
        'cmdExit
        '
        Me.cmdExit.BackgroundImage = CType(resources.GetObject("cmdExit.BackgroundImage"), System.Drawing.Image)
        Me.cmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExit.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.Location = New System.Drawing.Point(280, 144)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(88, 24)
        Me.cmdExit.TabIndex = 7
        Me.cmdExit.Text = "Exit"
        '
        'cmdSave
        '
        Me.cmdSave.BackgroundImage = CType(resources.GetObject("cmdSave.BackgroundImage"), System.Drawing.Image)
        Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSave.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(184, 144)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(88, 24)
        Me.cmdSave.TabIndex = 6
        Me.cmdSave.Text = "Update"
        '
        'txtPwd
        '
        Me.txtPwd.AcceptsReturn = True
        Me.txtPwd.AcceptsTab = True
        Me.txtPwd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPwd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPwd.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AllBig
        Me.txtPwd.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtPwd.EnterColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtPwd.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtPwd.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtPwd.LeaveColor = System.Drawing.Color.Empty
        Me.txtPwd.Location = New System.Drawing.Point(184, 104)
        Me.txtPwd.MyText = Nothing
        Me.txtPwd.MyTextBoxColor = System.Drawing.Color.White
        Me.txtPwd.Name = "txtPwd"
        Me.txtPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPwd.SecurityCode = Nothing
        Me.txtPwd.Size = New System.Drawing.Size(232, 22)
        Me.txtPwd.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(72, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 16)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "New Password"
        '
        'txtUserCode
        '
        Me.txtUserCode.AcceptsReturn = True
        Me.txtUserCode.AcceptsTab = True
        Me.txtUserCode.BackColor = System.Drawing.Color.White
        Me.txtUserCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUserCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUserCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.AllBig
        Me.txtUserCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.No
        Me.txtUserCode.Enabled = False
        Me.txtUserCode.EnterColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtUserCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.No
        Me.txtUserCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtUserCode.LeaveColor = System.Drawing.Color.Empty
        Me.txtUserCode.Location = New System.Drawing.Point(184, 40)
        Me.txtUserCode.MyText = Nothing
        Me.txtUserCode.MyTextBoxColor = System.Drawing.Color.White
        Me.txtUserCode.Name = "txtUserCode"
        Me.txtUserCode.SecurityCode = Nothing
        Me.txtUserCode.Size = New System.Drawing.Size(232, 22)
        Me.txtUserCode.TabIndex = 26
        '
        'lblTransportName
        '
        Me.lblTransportName.BackColor = System.Drawing.Color.Transparent
        Me.lblTransportName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTransportName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTransportName.Location = New System.Drawing.Point(71, 72)
        Me.lblTransportName.Name = "lblTransportName"
        Me.lblTransportName.Size = New System.Drawing.Size(96, 16)
        Me.lblTransportName.TabIndex = 25
        Me.lblTransportName.Text = "Old Password"
        '
        'cmbBranch
        '
        Me.cmbBranch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBranch.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBranch.ItemHeight = 13
        Me.cmbBranch.Location = New System.Drawing.Point(104, 8)
        Me.cmbBranch.Name = "cmbBranch"
        Me.cmbBranch.Size = New System.Drawing.Size(144, 21)
        Me.cmbBranch.TabIndex = 1
        Me.cmbBranch.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Select Party"
        Me.Label1.Visible = False
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.CornflowerBlue
        Me.lblHeader.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.White
        Me.lblHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(592, 40)
        Me.lblHeader.TabIndex = 0
        Me.lblHeader.Text = "Login Account"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtInward
        '
        Me.dtInward.AllowUserSort = True
        Me.dtInward.BorderStyle = FlexCell.Grid.BorderStyleEnum.Etched
        Me.dtInward.CheckedImage = CType(resources.GetObject("dtInward.CheckedImage"), System.Drawing.Bitmap)
        Me.dtInward.Cols = 4
        Me.dtInward.DefaultFont = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtInward.DisplayRowNumber = True
        Me.dtInward.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtInward.Location = New System.Drawing.Point(24, 184)
        Me.dtInward.Name = "dtInward"
        Me.dtInward.NullText = "0"
        Me.dtInward.Rows = 2
        Me.dtInward.Size = New System.Drawing.Size(496, 128)
        Me.dtInward.TabIndex = 48
        Me.dtInward.UncheckedImage = CType(resources.GetObject("dtInward.UncheckedImage"), System.Drawing.Bitmap)
        Me.dtInward.Visible = False
        '
        'frmnNewUser
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(552, 232)
        Me.Controls.Add(Me.pnlBorder)
        Me.Controls.Add(Me.dtInward)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmnNewUser"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmnNewUser"
        Me.pnlBorder.ResumeLayout(False)
        Me.pnlControls.ResumeLayout(False)
        Me.pnlControls.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
