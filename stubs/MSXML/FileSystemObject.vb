' Stand-in for the Scripting.FileSystemObject COM class (made by CreateObject): the drive of a path
' and a serial number read from this machine.
Namespace Scripting
    <System.Runtime.InteropServices.ProgId("Scripting.FileSystemObject")>
    Public Class FileSystemObject
        Public Function GetDriveName(ByVal Path As String) As String
            Return System.IO.Path.GetPathRoot(System.IO.Path.GetFullPath(Path))
        End Function

        Public Function GetDrive(ByVal DriveSpec As String) As Drive
            Return New Drive(DriveSpec)
        End Function
    End Class

    Public Class Drive
        Private ReadOnly Root As String

        Public Sub New(ByVal DriveSpec As String)
            Root = DriveSpec
        End Sub

        Public ReadOnly Property IsReady As Boolean
            Get
                Return System.IO.Directory.Exists(Root)
            End Get
        End Property

        ' The volume serial: the machine id (/etc/machine-id) folded to 32 bits, as a volume serial is.
        Public ReadOnly Property SerialNumber As Integer
            Get
                Dim id As String = System.Environment.MachineName
                If System.IO.File.Exists("/etc/machine-id") Then id = System.IO.File.ReadAllText("/etc/machine-id").Trim()
                Dim h As Long = 0
                For Each c As Char In id
                    h = (h * 31 + AscW(c)) Mod &H7FFFFFFF
                Next
                Return CInt(h)
            End Get
        End Property
    End Class
End Namespace
