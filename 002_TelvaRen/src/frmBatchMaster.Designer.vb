<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBatchMaster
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

    Friend WithEvents pnlBorder As System.Windows.Forms.Panel
    Friend WithEvents lvwBispl As System.Windows.Forms.ListView
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents dtInward As FlexCell.Grid
    Friend WithEvents PnlControls As System.Windows.Forms.Panel
    Friend WithEvents pnlButton As System.Windows.Forms.Panel
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmBatchMaster))
        Me.pnlBorder = New System.Windows.Forms.Panel
        Me.PnlControls = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtInward = New FlexCell.Grid
        Me.pnlButton = New System.Windows.Forms.Panel
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.lvwBispl = New System.Windows.Forms.ListView
        Me.lblHeader = New System.Windows.Forms.Label
        Me.pnlBorder.SuspendLayout()
        Me.PnlControls.SuspendLayout()
        Me.pnlButton.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBorder
        '
        Me.pnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBorder.Controls.Add(Me.PnlControls)
        Me.pnlBorder.Controls.Add(Me.lvwBispl)
        Me.pnlBorder.Controls.Add(Me.lblHeader)
        Me.pnlBorder.Location = New System.Drawing.Point(0, 0)
        Me.pnlBorder.Name = "pnlBorder"
        Me.pnlBorder.Size = New System.Drawing.Size(784, 472)
        Me.pnlBorder.TabIndex = 1
        '
        'PnlControls
        '
        Me.PnlControls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlControls.Controls.Add(Me.Label1)
        Me.PnlControls.Controls.Add(Me.dtInward)
        Me.PnlControls.Controls.Add(Me.pnlButton)
        Me.PnlControls.Location = New System.Drawing.Point(32, 88)
        Me.PnlControls.Name = "PnlControls"
        Me.PnlControls.Size = New System.Drawing.Size(720, 256)
        Me.PnlControls.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 232)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(408, 16)
        Me.Label1.TabIndex = 272
        Me.Label1.Text = "Press Ctl+S Key for Register Batch.Press Esc Key for Exit."
        '
        'dtInward
        '
        Me.dtInward.CheckedImage = CType(resources.GetObject("dtInward.CheckedImage"), System.Drawing.Bitmap)
        Me.dtInward.Cols = 16
        Me.dtInward.Location = New System.Drawing.Point(16, 24)
        Me.dtInward.Name = "dtInward"
        Me.dtInward.Rows = 2
        Me.dtInward.Size = New System.Drawing.Size(688, 104)
        Me.dtInward.TabIndex = 0
        Me.dtInward.UncheckedImage = CType(resources.GetObject("dtInward.UncheckedImage"), System.Drawing.Bitmap)
        '
        'pnlButton
        '
        Me.pnlButton.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlButton.Controls.Add(Me.cmdExit)
        Me.pnlButton.Controls.Add(Me.cmdSave)
        Me.pnlButton.Location = New System.Drawing.Point(16, 144)
        Me.pnlButton.Name = "pnlButton"
        Me.pnlButton.Size = New System.Drawing.Size(184, 40)
        Me.pnlButton.TabIndex = 271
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
        'lvwBispl
        '
        Me.lvwBispl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwBispl.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvwBispl.FullRowSelect = True
        Me.lvwBispl.GridLines = True
        Me.lvwBispl.Location = New System.Drawing.Point(0, 40)
        Me.lvwBispl.Name = "lvwBispl"
        Me.lvwBispl.Size = New System.Drawing.Size(952, 432)
        Me.lvwBispl.TabIndex = 1
        Me.lvwBispl.View = System.Windows.Forms.View.Details
        '
        'lblHeader
        '
        Me.lblHeader.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(784, 40)
        Me.lblHeader.TabIndex = 0
        '
        'frmBatchMaster
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(784, 472)
        Me.Controls.Add(Me.pnlBorder)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmBatchMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Batch Registration.."
        Me.pnlBorder.ResumeLayout(False)
        Me.PnlControls.ResumeLayout(False)
        Me.pnlButton.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
