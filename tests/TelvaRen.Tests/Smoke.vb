Public Class Smoke
    <Fact>
    Public Sub Runs()
        Assert.Equal(Application.StartupPath.TrimEnd("/"c), IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Smoke).Assembly.Location))).TrimEnd("/"c))
    End Sub
End Class
