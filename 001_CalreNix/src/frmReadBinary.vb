Imports System.IO
Imports System.Windows.Forms

Public Class frmReadBinary

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' On load, authenticates, fetches the file list, writes each file beside the executable, then
    ''' starts the other program and ends this one.
    ''' </summary>
    Private Sub frmReadBinary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
' A Retry choice in the Catch block jumps back here and builds a fresh proxy before starting over.
TryAgain:
        Dim WSD As New VelraTecAutoDownloadWebService.Service1
        Try
            Dim SecCode = WSD.SetAuthentication("YOUR-SECURITY-CODE")
            ' The service signals rejection with the literal string "False".
            If SecCode = "False" Then
                MsgBox("Invalid Authentication.")
                Exit Sub
            End If

            ' The list is ";"-separated; "a.dll;b.exe;" splits into "a.dll", "b.exe" and a final
            ' empty element.
            Dim FileList() As String = Split(WSD.GetFileList(SecCode), ";")
            If FileList(0) = "False" Then
                MsgBox("Invalid Access.")
                Exit Sub
            End If

            MsgBox("Process Continued......")

            ' The loop stops one element short of UBound, so for "a.dll;b.exe;" it visits only K =
            ' 0 and 1, skipping the empty tail.
            For K As Integer = 0 To UBound(FileList) - 1
                ''Read Binary from Web Service and save as Original File
                Dim byteFile As Byte() = WSD.DownloadFile(FileList(K).ToString, SecCode)

                Dim stream As FileStream
                ' FileMode.Create overwrites any existing file of that name.
                stream = File.Open(GetTargetPath(FileList(K).ToString), FileMode.Create, FileAccess.Write)
                stream.Write(byteFile, 0, byteFile.Length)
                stream.Close()
            Next
            MsgBox("Process Completed.", MsgBoxStyle.Information, "Completed!!!")
            MsgBox("Software has been Updated Successfully.", MsgBoxStyle.Information, "Updated!!!")
            ' Runs only after every file is written; any exception before this point leads to the
            ' retry prompt instead.
            Process.Start(IO.Path.Combine(Application.StartupPath, "TelvaRen.exe"))
            Application.Exit()
        Catch ex As Exception
            ' Cancel ends the handler and leaves the form open, with any files written before the
            ' error kept.
            If MsgBox(ex.Message, MsgBoxStyle.RetryCancel) = MsgBoxResult.Retry Then GoTo TryAgain
        End Try
    End Sub

    ''' <summary>
    ''' Builds the path under the startup folder and rejects any name that would resolve outside it.
    ''' </summary>
    Private Function GetTargetPath(ByVal fileName As String) As String
        Dim baseDir As String = Path.GetFullPath(Application.StartupPath)
        ' The trailing separator stops a sibling folder such as "C:\App2" from passing the prefix
        ' check for "C:\App".
        If Not baseDir.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
            baseDir &= Path.DirectorySeparatorChar
        End If
        Dim fullPath As String = Path.GetFullPath(Application.StartupPath & "\" & fileName)
        ' Example: with base "C:\App\", the name "..\x.dll" resolves to "C:\x.dll", fails the
        ' check and throws. The caller's Catch block then shows the retry prompt.
        If Not fullPath.StartsWith(baseDir, System.StringComparison.OrdinalIgnoreCase) Then
            Throw New IOException("Invalid file name: " & fileName)
        End If
        Return fullPath
    End Function

    ''' <summary>
    ''' Runs the same authenticate, list and download sequence as the Load handler, but without the
    ''' intermediate progress messages.
    ''' </summary>
    Private Function LoadFiles() As Boolean
        Dim SecCode As String
        Dim byteFile As Byte()
        Dim stream As FileStream
TryAgain:
        Dim WSD As New VelraTecAutoDownloadWebService.Service1
        Try
            SecCode = WSD.SetAuthentication("YOUR-SECURITY-CODE")
            If SecCode = "False" Then
                MsgBox("Invalid Authentication.")
                Exit Function
            End If

            Dim FileList() As String = Split(WSD.GetFileList(SecCode), ";")
            If FileList(0) = "False" Then
                MsgBox("Invalid Access.")
                Exit Function
            End If

            For K As Integer = 0 To UBound(FileList) - 1
                ''Read Binary from Web Service and save as Original File
                byteFile = WSD.DownloadFile(FileList(K).ToString, SecCode)

                stream = File.Open(GetTargetPath(FileList(K).ToString), FileMode.Create, FileAccess.Write)
                stream.Write(byteFile, 0, byteFile.Length)
                stream.Close()
            Next
            MsgBox("Updated Successfully.")
            Process.Start(IO.Path.Combine(Application.StartupPath, "TelvaRen.exe"))
            Application.Exit()
        Catch ex As Exception
            If MsgBox(ex.Message, MsgBoxStyle.RetryCancel) = MsgBoxResult.Retry Then GoTo TryAgain
        End Try
    End Function
End Class
