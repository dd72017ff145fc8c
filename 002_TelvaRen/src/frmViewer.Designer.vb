Partial Class frmViewer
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
    Friend WithEvents MyViwer As CrystalDecisions.Windows.Forms.CrystalReportViewer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.MyViwer = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.SuspendLayout()
        '
        'MyViwer
        '
        Me.MyViwer.ActiveViewIndex = -1
        Me.MyViwer.DisplayGroupTree = False
        Me.MyViwer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyViwer.Location = New System.Drawing.Point(0, 0)
        Me.MyViwer.Name = "MyViwer"
        Me.MyViwer.ReportSource = Nothing
        Me.MyViwer.Size = New System.Drawing.Size(512, 382)
        Me.MyViwer.TabIndex = 0
        '
        'frmViewer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(512, 382)
        Me.Controls.Add(Me.MyViwer)
        Me.Name = "frmViewer"
        Me.Text = "Print Preview"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub

End Class
