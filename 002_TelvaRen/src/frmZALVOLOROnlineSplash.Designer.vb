Partial Class frmZALVOLOROnlineSplash
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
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
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtLoginName As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtPassword As NewTexBoxControl.BISPLTextBox
    Friend WithEvents cmdLogin As System.Windows.Forms.Button
    Friend WithEvents txtSCard As NewTexBoxControl.BISPLTextBox
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents TmrShowUpdateMsg As System.Windows.Forms.Timer
    Friend WithEvents LblMsg As System.Windows.Forms.Label
    Friend WithEvents LblBkClr As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmZALVOLOROnlineSplash))
        Me.pnlBorder = New System.Windows.Forms.Panel
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.txtSCard = New NewTexBoxControl.BISPLTextBox
        Me.cmdLogin = New System.Windows.Forms.Button
        Me.txtPassword = New NewTexBoxControl.BISPLTextBox
        Me.txtLoginName = New NewTexBoxControl.BISPLTextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblVersion = New System.Windows.Forms.Label
        Me.TmrShowUpdateMsg = New System.Windows.Forms.Timer(Me.components)
        Me.LblMsg = New System.Windows.Forms.Label
        Me.LblBkClr = New System.Windows.Forms.Label
        Me.pnlBorder.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBorder
        '
        Me.pnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBorder.Controls.Add(Me.lblVersion)
        Me.pnlBorder.Controls.Add(Me.cmdUpdate)
        Me.pnlBorder.Controls.Add(Me.txtSCard)
        Me.pnlBorder.Controls.Add(Me.cmdLogin)
        Me.pnlBorder.Controls.Add(Me.txtPassword)
        Me.pnlBorder.Controls.Add(Me.txtLoginName)
        Me.pnlBorder.Controls.Add(Me.PictureBox1)
        Me.pnlBorder.Location = New System.Drawing.Point(0, 0)
        Me.pnlBorder.Name = "pnlBorder"
        Me.pnlBorder.Size = New System.Drawing.Size(552, 496)
        Me.pnlBorder.TabIndex = 0
        '
        'cmdUpdate
        '
        Me.cmdUpdate.BackColor = System.Drawing.Color.CornflowerBlue
        Me.cmdUpdate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdate.Location = New System.Drawing.Point(8, 8)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(128, 32)
        Me.cmdUpdate.TabIndex = 8
        Me.cmdUpdate.Text = "Update Software"
        Me.cmdUpdate.Visible = False
        '
        'txtSCard
        '
        Me.txtSCard.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSCard.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.StringData
        Me.txtSCard.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Optional
        Me.txtSCard.EnterColor = System.Drawing.Color.Empty
        Me.txtSCard.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Optional
        Me.txtSCard.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtSCard.LeaveColor = System.Drawing.Color.Empty
        Me.txtSCard.Location = New System.Drawing.Point(320, 256)
        Me.txtSCard.MyText = Nothing
        Me.txtSCard.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtSCard.Name = "txtSCard"
        Me.txtSCard.SecurityCode = Nothing
        Me.txtSCard.Size = New System.Drawing.Size(120, 22)
        Me.txtSCard.TabIndex = 4
        Me.txtSCard.Text = ""
        Me.txtSCard.Visible = False
        '
        'cmdLogin
        '
        Me.cmdLogin.BackgroundImage = CType(resources.GetObject("cmdLogin.BackgroundImage"), System.Drawing.Image)
        Me.cmdLogin.Location = New System.Drawing.Point(365, 403)
        Me.cmdLogin.Name = "cmdLogin"
        Me.cmdLogin.Size = New System.Drawing.Size(48, 56)
        Me.cmdLogin.TabIndex = 3
        '
        'txtPassword
        '
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPassword.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.StringData
        Me.txtPassword.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Optional
        Me.txtPassword.EnterColor = System.Drawing.Color.Empty
        Me.txtPassword.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Optional
        Me.txtPassword.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtPassword.LeaveColor = System.Drawing.Color.Empty
        Me.txtPassword.Location = New System.Drawing.Point(200, 436)
        Me.txtPassword.MyText = Nothing
        Me.txtPassword.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.SecurityCode = Nothing
        Me.txtPassword.Size = New System.Drawing.Size(160, 22)
        Me.txtPassword.TabIndex = 2
        Me.txtPassword.Text = ""
        '
        'txtLoginName
        '
        Me.txtLoginName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLoginName.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.StringData
        Me.txtLoginName.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Optional
        Me.txtLoginName.EnterColor = System.Drawing.Color.Empty
        Me.txtLoginName.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Optional
        Me.txtLoginName.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtLoginName.LeaveColor = System.Drawing.Color.Empty
        Me.txtLoginName.Location = New System.Drawing.Point(200, 403)
        Me.txtLoginName.MyText = Nothing
        Me.txtLoginName.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtLoginName.Name = "txtLoginName"
        Me.txtLoginName.SecurityCode = Nothing
        Me.txtLoginName.Size = New System.Drawing.Size(160, 22)
        Me.txtLoginName.TabIndex = 1
        Me.txtLoginName.Text = ""
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(552, 496)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'lblVersion
        '
        Me.lblVersion.BackColor = System.Drawing.Color.LightBlue
        Me.lblVersion.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(0, 376)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(112, 13)
        Me.lblVersion.TabIndex = 12
        '
        'TmrShowUpdateMsg
        '
        '
        'LblMsg
        '
        Me.LblMsg.BackColor = System.Drawing.SystemColors.Desktop
        Me.LblMsg.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMsg.ForeColor = System.Drawing.Color.SeaShell
        Me.LblMsg.Location = New System.Drawing.Point(336, 0)
        Me.LblMsg.Name = "LblMsg"
        Me.LblMsg.Size = New System.Drawing.Size(216, 32)
        Me.LblMsg.TabIndex = 639
        Me.LblMsg.Text = "!! Please Update Software !!"
        Me.LblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblMsg.Visible = False
        '
        'LblBkClr
        '
        Me.LblBkClr.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LblBkClr.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBkClr.ForeColor = System.Drawing.Color.SeaShell
        Me.LblBkClr.Location = New System.Drawing.Point(334, -3)
        Me.LblBkClr.Name = "LblBkClr"
        Me.LblBkClr.Size = New System.Drawing.Size(232, 37)
        Me.LblBkClr.TabIndex = 640
        Me.LblBkClr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblBkClr.Visible = False
        '
        'frmZALVOLOROnlineSplash
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(552, 481)
        Me.Controls.Add(Me.LblMsg)
        Me.Controls.Add(Me.LblBkClr)
        Me.Controls.Add(Me.pnlBorder)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmZALVOLOROnlineSplash"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Splash"
        Me.pnlBorder.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
