Public Class frmViewer

    ''' <summary>
    ''' Hands the given report to the viewer once InitializeComponent has created it.
    ''' </summary>
    Public Sub New(ByVal rptSource)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        MyViwer.ReportSource = rptSource
    End Sub

End Class
