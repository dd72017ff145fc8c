' Stand-in for the MSXML COM library's XMLHTTPRequest: a real synchronous HTTP request.
Namespace MSXML
    Public Class XMLHTTPRequest
        Private Method, Url As String
        Public responseText As String
        Public status As Integer

        Public Sub open(ByVal bstrMethod As String, ByVal bstrUrl As String, Optional ByVal varAsync As Boolean = True)
            Method = bstrMethod
            Url = bstrUrl
        End Sub

        ''' <summary>
        ''' varBody is dropped, and an error status throws WebException, whereas MSXML sends the
        ''' body and sets status.
        ''' </summary>
        Public Sub send(Optional ByVal varBody As Object = Nothing)
            Dim req As System.Net.HttpWebRequest = CType(System.Net.WebRequest.Create(Url), System.Net.HttpWebRequest)
            req.Method = Method
            Using resp As System.Net.HttpWebResponse = CType(req.GetResponse(), System.Net.HttpWebResponse)
                status = CInt(resp.StatusCode)
                Using r As New System.IO.StreamReader(resp.GetResponseStream())
                    responseText = r.ReadToEnd()
                End Using
            End Using
        End Sub
    End Class
End Namespace

Namespace Interop.MSXML
    ' The interop assembly's namespace, which the program imports.
    Public Class XMLHTTPRequestClass
        Inherits Global.MSXML.XMLHTTPRequest
    End Class
End Namespace
