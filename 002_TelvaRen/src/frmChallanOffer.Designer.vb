Partial Public Class frmchallanOffer
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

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
    Friend WithEvents pnlControls As System.Windows.Forms.Panel
    Friend WithEvents dtInward As FlexCell.Grid
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents dtOfferInfo As FlexCell.Grid
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmchallanOffer))
        Me.pnlControls = New System.Windows.Forms.Panel
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.dtOfferInfo = New FlexCell.Grid
        Me.lblHeader = New System.Windows.Forms.Label
        Me.dtInward = New FlexCell.Grid
        Me.pnlControls.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlControls
        '
        Me.pnlControls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlControls.Controls.Add(Me.cmdSave)
        Me.pnlControls.Controls.Add(Me.cmdExit)
        Me.pnlControls.Controls.Add(Me.dtOfferInfo)
        Me.pnlControls.Controls.Add(Me.lblHeader)
        Me.pnlControls.Controls.Add(Me.dtInward)
        Me.pnlControls.Location = New System.Drawing.Point(0, 0)
        Me.pnlControls.Name = "pnlControls"
        Me.pnlControls.Size = New System.Drawing.Size(560, 352)
        Me.pnlControls.TabIndex = 0
        '
        'cmdSave
        '
        Me.cmdSave.BackgroundImage = CType(resources.GetObject("cmdSave.BackgroundImage"), System.Drawing.Image)
        Me.cmdSave.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(288, 200)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(80, 24)
        Me.cmdSave.TabIndex = 5
        Me.cmdSave.Text = "Save"
        '
        'cmdExit
        '
        Me.cmdExit.BackgroundImage = CType(resources.GetObject("cmdExit.BackgroundImage"), System.Drawing.Image)
        Me.cmdExit.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.Location = New System.Drawing.Point(392, 200)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(80, 24)
        Me.cmdExit.TabIndex = 4
        Me.cmdExit.Text = "Exit"
        '
        'dtOfferInfo
        '
        Me.dtOfferInfo.CheckedImage = CType(resources.GetObject("dtOfferInfo.CheckedImage"), System.Drawing.Bitmap)
        Me.dtOfferInfo.Cols = 4
        Me.dtOfferInfo.DisplayRowNumber = True
        Me.dtOfferInfo.Location = New System.Drawing.Point(0, 232)
        Me.dtOfferInfo.Name = "dtOfferInfo"
        Me.dtOfferInfo.Rows = 3
        Me.dtOfferInfo.Size = New System.Drawing.Size(552, 96)
        Me.dtOfferInfo.TabIndex = 2
        Me.dtOfferInfo.UncheckedImage = CType(resources.GetObject("dtOfferInfo.UncheckedImage"), System.Drawing.Bitmap)
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.Silver
        Me.lblHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHeader.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.White
        Me.lblHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(560, 32)
        Me.lblHeader.TabIndex = 1
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtInward
        '
        Me.dtInward.CheckedImage = CType(resources.GetObject("dtInward.CheckedImage"), System.Drawing.Bitmap)
        Me.dtInward.DisplayRowNumber = True
        Me.dtInward.Location = New System.Drawing.Point(8, 40)
        Me.dtInward.Name = "dtInward"
        Me.dtInward.Rows = 3
        Me.dtInward.Size = New System.Drawing.Size(544, 152)
        Me.dtInward.TabIndex = 0
        Me.dtInward.UncheckedImage = CType(resources.GetObject("dtInward.UncheckedImage"), System.Drawing.Bitmap)
        '
        'frmOffer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(560, 352)
        Me.Controls.Add(Me.pnlControls)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmOffer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmOffer"
        Me.pnlControls.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
