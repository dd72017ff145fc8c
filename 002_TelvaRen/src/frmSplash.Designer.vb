Partial Class frmSplash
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
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtPassword As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtLoginName As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdLogin As System.Windows.Forms.Button
    Friend WithEvents lblBisplLink As System.Windows.Forms.LinkLabel
    Friend WithEvents lblSobmLink As System.Windows.Forms.LinkLabel
    Friend WithEvents txtSCard As NewTexBoxControl.BISPLTextBox
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSplash))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtSCard = New NewTexBoxControl.BISPLTextBox
        Me.lblSobmLink = New System.Windows.Forms.LinkLabel
        Me.lblBisplLink = New System.Windows.Forms.LinkLabel
        Me.lblVersion = New System.Windows.Forms.Label
        Me.cmdLogin = New System.Windows.Forms.Button
        Me.CmdUpdate = New System.Windows.Forms.Button
        Me.txtPassword = New NewTexBoxControl.BISPLTextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtLoginName = New NewTexBoxControl.BISPLTextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.txtSCard)
        Me.Panel1.Controls.Add(Me.lblSobmLink)
        Me.Panel1.Controls.Add(Me.lblBisplLink)
        Me.Panel1.Controls.Add(Me.lblVersion)
        Me.Panel1.Controls.Add(Me.cmdLogin)
        Me.Panel1.Controls.Add(Me.CmdUpdate)
        Me.Panel1.Controls.Add(Me.txtPassword)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtLoginName)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(352, 375)
        Me.Panel1.TabIndex = 0
        '
        'txtSCard
        '
        Me.txtSCard.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSCard.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Normal
        Me.txtSCard.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.NotRequired
        Me.txtSCard.EnterColor = System.Drawing.Color.Empty
        Me.txtSCard.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.[True]
        Me.txtSCard.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtSCard.LeaveColor = System.Drawing.Color.Empty
        Me.txtSCard.Location = New System.Drawing.Point(16, 296)
        Me.txtSCard.MyText = Nothing
        Me.txtSCard.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtSCard.Name = "txtSCard"
        Me.txtSCard.SecurityCode = Nothing
        Me.txtSCard.Size = New System.Drawing.Size(16, 22)
        Me.txtSCard.TabIndex = 18
        '
        'lblSobmLink
        '
        Me.lblSobmLink.BackColor = System.Drawing.Color.Transparent
        Me.lblSobmLink.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSobmLink.Location = New System.Drawing.Point(0, 280)
        Me.lblSobmLink.Name = "lblSobmLink"
        Me.lblSobmLink.Size = New System.Drawing.Size(208, 16)
        Me.lblSobmLink.TabIndex = 17
        Me.lblSobmLink.TabStop = True
        Me.lblSobmLink.Text = "Visit Us at  www.retailnet.example"
        '
        'lblBisplLink
        '
        Me.lblBisplLink.BackColor = System.Drawing.Color.Transparent
        Me.lblBisplLink.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.lblBisplLink.Location = New System.Drawing.Point(232, 357)
        Me.lblBisplLink.Name = "lblBisplLink"
        Me.lblBisplLink.Size = New System.Drawing.Size(112, 16)
        Me.lblBisplLink.TabIndex = 16
        Me.lblBisplLink.TabStop = True
        Me.lblBisplLink.Text = "Developed By DevHouse"
        Me.lblBisplLink.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVersion
        '
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(0, 360)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(80, 16)
        Me.lblVersion.TabIndex = 15
        '
        'cmdLogin
        '
        Me.cmdLogin.BackColor = System.Drawing.Color.LemonChiffon
        Me.cmdLogin.BackgroundImage = CType(resources.GetObject("cmdLogin.BackgroundImage"), System.Drawing.Image)
        Me.cmdLogin.Image = CType(resources.GetObject("cmdLogin.Image"), System.Drawing.Image)
        Me.cmdLogin.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdLogin.Location = New System.Drawing.Point(302, 323)
        Me.cmdLogin.Name = "cmdLogin"
        Me.cmdLogin.Size = New System.Drawing.Size(42, 31)
        Me.cmdLogin.TabIndex = 0
        Me.cmdLogin.UseVisualStyleBackColor = False
        '
        'CmdUpdate
        '
        Me.CmdUpdate.BackColor = System.Drawing.Color.LemonChiffon
        Me.CmdUpdate.BackgroundImage = CType(resources.GetObject("CmdUpdate.BackgroundImage"), System.Drawing.Image)
        Me.CmdUpdate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdUpdate.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdUpdate.Location = New System.Drawing.Point(232, 64)
        Me.CmdUpdate.Name = "CmdUpdate"
        Me.CmdUpdate.Size = New System.Drawing.Size(112, 32)
        Me.CmdUpdate.TabIndex = 13
        Me.CmdUpdate.Text = "Update Software"
        Me.CmdUpdate.UseVisualStyleBackColor = False
        '
        'txtPassword
        '
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPassword.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Normal
        Me.txtPassword.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.NotRequired
        Me.txtPassword.EnterColor = System.Drawing.Color.Empty
        Me.txtPassword.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.[True]
        Me.txtPassword.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.LeaveColor = System.Drawing.Color.Empty
        Me.txtPassword.Location = New System.Drawing.Point(184, 333)
        Me.txtPassword.MyText = Nothing
        Me.txtPassword.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.SecurityCode = Nothing
        Me.txtPassword.Size = New System.Drawing.Size(112, 21)
        Me.txtPassword.TabIndex = 85
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(96, 336)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Password"
        '
        'txtLoginName
        '
        Me.txtLoginName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLoginName.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Normal
        Me.txtLoginName.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.NotRequired
        Me.txtLoginName.EnterColor = System.Drawing.Color.Empty
        Me.txtLoginName.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.[True]
        Me.txtLoginName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLoginName.LeaveColor = System.Drawing.Color.Empty
        Me.txtLoginName.Location = New System.Drawing.Point(184, 306)
        Me.txtLoginName.MyText = Nothing
        Me.txtLoginName.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtLoginName.Name = "txtLoginName"
        Me.txtLoginName.SecurityCode = Nothing
        Me.txtLoginName.Size = New System.Drawing.Size(112, 21)
        Me.txtLoginName.TabIndex = 80
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(96, 309)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 16)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Login Name"
        '
        'frmSplash
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(352, 375)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSplash"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmSplash"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
