' Stand-in for the maker's update web service CalreNix/service1.asmx (the updater's proxy
' VelraTecAutoDownloadWebService.Service1): it serves the files of the UpdateFolder setting of
' Web.config to a caller that signed in with the SecurityCode setting.
Imports System.IO
Imports System.Web.Services

<WebService([Namespace]:="http://localhost/VelraTecDownloadWebService/Service")>
<WebServiceBinding(Name:="Service1Soap", [Namespace]:="http://localhost/VelraTecDownloadWebService/Service")>
Public Class Service1
    Inherits WebService

    ' The session codes handed out since the host started.
    Private Shared ReadOnly Sessions As New HashSet(Of String)

    Private Function UpdateFolder() As String
        Return Server.MapPath("~/" & System.Configuration.ConfigurationManager.AppSettings("UpdateFolder"))
    End Function

    Private Function Valid(ByVal SecCode As String) As Boolean
        SyncLock Sessions
            Return SecCode IsNot Nothing AndAlso Sessions.Contains(SecCode)
        End SyncLock
    End Function

    ' A session code for the right security code, "False" otherwise.
    <WebMethod()>
    Public Function SetAuthentication(ByVal SecCode As String) As String
        If SecCode <> System.Configuration.ConfigurationManager.AppSettings("SecurityCode") Then Return "False"
        Dim session As String = Guid.NewGuid().ToString("N")
        SyncLock Sessions
            Sessions.Add(session)
        End SyncLock
        Return session
    End Function

    ' The names of the update folder's files, each followed by ";"; "False" for a bad session code.
    <WebMethod()>
    Public Function GetFileList(ByVal SecCode As String) As String
        If Not Valid(SecCode) Then Return "False"
        Dim list As New Text.StringBuilder
        If Directory.Exists(UpdateFolder()) Then
            For Each name As String In Directory.GetFiles(UpdateFolder())
                list.Append(Path.GetFileName(name)).Append(";")
            Next
        End If
        Return list.ToString()
    End Function

    ' The bytes of one file of the update folder.
    <WebMethod()>
    Public Function DownloadFile(ByRef FileName As String, ByVal SecCode As String) As <Xml.Serialization.XmlElement(DataType:="base64Binary")> Byte()
        If Not Valid(SecCode) Then Return Nothing
        Return File.ReadAllBytes(Path.Combine(UpdateFolder(), Path.GetFileName(FileName)))
    End Function
End Class
