' Stand-in for the web server (IIS) that hosts the maker's web services: a small ASP.NET host on
' HttpListener at 127.0.0.1, serving this folder (bisplservice.asmx, service1.asmx, the SMS page).
' Start: mono bin/WebServiceHost.exe   (the port is the Port setting of Web.config, 8765)
Imports System.IO
Imports System.Net
Imports System.Web
Imports System.Web.Hosting

''' <summary>
''' Runs ASP.NET in-process on HttpListener. Main reads the Port setting from Web.config and creates
''' the application host for the folder above bin. AspNetApp.Run then queues each incoming request
''' on the thread pool as a ListenerWorkerRequest, which holds the whole response body in memory and
''' sends it, with its length, only when the request ends.
''' </summary>
Public Module WebServiceHost
    Public Sub Main()
        ' The application's folder is the one holding bin/.
        Dim root As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ".."))
        Dim config As New Xml.XmlDocument
        config.Load(Path.Combine(root, "Web.config"))
        Dim port As String = config.SelectSingleNode("/configuration/appSettings/add[@key='Port']/@value").Value
        Dim app As AspNetApp = CType(ApplicationHost.CreateApplicationHost(GetType(AspNetApp), "/", root), AspNetApp)
        app.Run(port)
    End Sub
End Module

' Lives in the ASP.NET application's domain: takes each request off the listener and hands it to ASP.NET.
Public Class AspNetApp
    Inherits MarshalByRefObject

    Public Overrides Function InitializeLifetimeService() As Object
        Return Nothing
    End Function

    Public Sub Run(ByVal port As String)
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Threading.ThreadPool.QueueUserWorkItem(Sub(state) HttpRuntime.ProcessRequest(New ListenerWorkerRequest(context)))
        Loop
    End Sub
End Class

' One request of HttpListener, as ASP.NET reads and answers it.
Public Class ListenerWorkerRequest
    Inherits SimpleWorkerRequest

    Private ReadOnly Context As HttpListenerContext
    Private ReadOnly Body As New MemoryStream

    Public Sub New(ByVal context As HttpListenerContext)
        MyBase.New(context.Request.Url.AbsolutePath.TrimStart("/"c), context.Request.Url.Query.TrimStart("?"c), TextWriter.Null)
        Me.Context = context
    End Sub

    Public Overrides Function GetUriPath() As String
        Return Context.Request.Url.AbsolutePath
    End Function

    Public Overrides Function GetFilePath() As String
        Return Context.Request.Url.AbsolutePath
    End Function

    Public Overrides Function GetPathInfo() As String
        Return ""
    End Function

    Public Overrides Function GetQueryString() As String
        Return Context.Request.Url.Query.TrimStart("?"c)
    End Function

    Public Overrides Function GetRawUrl() As String
        Return Context.Request.RawUrl
    End Function

    Public Overrides Function GetHttpVerbName() As String
        Return Context.Request.HttpMethod
    End Function

    Public Overrides Function GetHttpVersion() As String
        Return "HTTP/" & Context.Request.ProtocolVersion.ToString()
    End Function

    Public Overrides Function GetRemoteAddress() As String
        Return Context.Request.RemoteEndPoint.Address.ToString()
    End Function

    Public Overrides Function GetRemotePort() As Integer
        Return Context.Request.RemoteEndPoint.Port
    End Function

    Public Overrides Function GetLocalAddress() As String
        Return Context.Request.LocalEndPoint.Address.ToString()
    End Function

    Public Overrides Function GetLocalPort() As Integer
        Return Context.Request.LocalEndPoint.Port
    End Function

    Public Overrides Function GetKnownRequestHeader(ByVal index As Integer) As String
        Return Context.Request.Headers(GetKnownRequestHeaderName(index))
    End Function

    Public Overrides Function GetUnknownRequestHeader(ByVal name As String) As String
        Return Context.Request.Headers(name)
    End Function

    Public Overrides Function GetUnknownRequestHeaders() As String()()
        Dim headers As New List(Of String())
        For Each name As String In Context.Request.Headers.AllKeys
            If GetKnownRequestHeaderIndex(name) < 0 Then headers.Add(New String() {name, Context.Request.Headers(name)})
        Next
        Return headers.ToArray()
    End Function

    Public Overrides Function GetPreloadedEntityBody() As Byte()
        Return Nothing
    End Function

    Public Overrides Function IsEntireEntityBodyIsPreloaded() As Boolean
        Return False
    End Function

    Public Overrides Function ReadEntityBody(ByVal buffer() As Byte, ByVal size As Integer) As Integer
        Return ReadEntityBody(buffer, 0, size)
    End Function

    Public Overrides Function ReadEntityBody(ByVal buffer() As Byte, ByVal offset As Integer, ByVal size As Integer) As Integer
        Return Context.Request.InputStream.Read(buffer, offset, size)
    End Function

    Public Overrides Sub SendStatus(ByVal statusCode As Integer, ByVal statusDescription As String)
        Context.Response.StatusCode = statusCode
        Context.Response.StatusDescription = statusDescription
    End Sub

    Public Overrides Sub SendKnownResponseHeader(ByVal index As Integer, ByVal value As String)
        SendUnknownResponseHeader(GetKnownResponseHeaderName(index), value)
    End Sub

    Public Overrides Sub SendUnknownResponseHeader(ByVal name As String, ByVal value As String)
        Select Case name.ToLowerInvariant()
            Case "content-type"
                Context.Response.ContentType = value
            Case "content-length", "transfer-encoding", "connection", "keep-alive", "date", "server"
                ' The listener writes these itself.
            Case Else
                Context.Response.AddHeader(name, value)
        End Select
    End Sub

    ' The body is kept until the end of the request, then sent with its length.
    Public Overrides Sub SendResponseFromMemory(ByVal data() As Byte, ByVal length As Integer)
        Body.Write(data, 0, length)
    End Sub

    Public Overrides Sub SendResponseFromMemory(ByVal data As IntPtr, ByVal length As Integer)
        Dim bytes(length - 1) As Byte
        Runtime.InteropServices.Marshal.Copy(data, bytes, 0, length)
        Body.Write(bytes, 0, length)
    End Sub

    Public Overrides Sub SendResponseFromFile(ByVal filename As String, ByVal offset As Long, ByVal length As Long)
        Using file As New FileStream(filename, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            SendFromStream(file, offset, length)
        End Using
    End Sub

    Public Overrides Sub SendResponseFromFile(ByVal handle As IntPtr, ByVal offset As Long, ByVal length As Long)
        Using file As New FileStream(New Microsoft.Win32.SafeHandles.SafeFileHandle(handle, False), FileAccess.Read)
            SendFromStream(file, offset, length)
        End Using
    End Sub

    Private Sub SendFromStream(ByVal file As Stream, ByVal offset As Long, ByVal length As Long)
        file.Position = offset
        Dim bytes(CInt(length) - 1) As Byte
        Body.Write(bytes, 0, file.Read(bytes, 0, bytes.Length))
    End Sub

    ''' <summary>
    ''' Nothing is flushed here, unlike a worker request under IIS, so no byte reaches the caller
    ''' before EndOfRequest, whatever finalFlush says.
    ''' </summary>
    Public Overrides Sub FlushResponse(ByVal finalFlush As Boolean)
    End Sub

    Public Overrides Sub EndOfRequest()
        Try
            Context.Response.ContentLength64 = Body.Length
            Body.WriteTo(Context.Response.OutputStream)
            Context.Response.Close()
        Catch ex As HttpListenerException
            ' The caller went away.
        End Try
    End Sub
End Class
