' Stand-in for the SMS gateway that modCon.Send_SMS calls (GET sms/send.aspx?mobile=<n>&msg=<text>):
' it keeps each message it receives as one line of sms/messages.txt.
Imports System.IO
Imports System.Web

Public Class SmsGateway
    Implements IHttpHandler

    Private Shared ReadOnly FileLock As New Object

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        ' The program puts the message text in the address unencoded, so it may hold "&": the
        ' message is everything after "msg=".
        Dim query As String = context.Request.Url.Query
        Dim at As Integer = query.IndexOf("msg=", StringComparison.OrdinalIgnoreCase)
        Dim msg As String = If(at < 0, "", HttpUtility.UrlDecode(query.Substring(at + 4)))
        Dim line As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & ControlChars.Tab & context.Request.QueryString("mobile") & ControlChars.Tab & msg.Replace(vbCr, " ").Replace(vbLf, " ")
        SyncLock FileLock
            Directory.CreateDirectory(context.Server.MapPath("~/sms"))
            File.AppendAllText(context.Server.MapPath("~/sms/messages.txt"), line & Environment.NewLine)
        End SyncLock
        context.Response.ContentType = "text/plain"
        context.Response.Write("Sent")
    End Sub
End Class
