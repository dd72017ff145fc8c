Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VelraTecAutoDownloadWebService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Service1Soap", [Namespace]:="http://localhost/VelraTecDownloadWebService/Service")>  _
    Public Class Service1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds the callback that routes a finished GetFileListAsync call into
        ''' OnGetFileListOperationCompleted; GetFileListAsync creates it on its first call and
        ''' reuses it on every later call.
        ''' </summary>
        Private GetFileListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same role as GetFileListOperationCompleted, but for DownloadFileAsync and
        ''' OnDownloadFileOperationCompleted.
        ''' </summary>
        Private DownloadFileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same role as GetFileListOperationCompleted, but for SetAuthenticationAsync and
        ''' OnSetAuthenticationOperationCompleted.
        ''' </summary>
        Private SetAuthenticationOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has set UseDefaultCredentials, or when the starting URL is not
        ''' local; while it is False, the Url setter may turn default credentials off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' The endpoint comes from application settings, and the assignment runs through the
            ' shadowed Url setter below. Its credential check changes nothing while the base URL
            ' is still Nothing or empty.
            Me.Url = Global.CalreNix.My.MySettings.Default.CalreNix_VelraTecAutoDownloadWebService_Service1
            ' A local endpoint gets default credentials automatically. Leaving the flag False lets
            ' a later move to a remote URL switch them off again.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' With a remote endpoint the credential setting is left exactly as the caller
                ' chooses; the Url setter will not change it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Marks the choice as deliberate, so later Url changes no longer reset it.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event GetFileListCompleted As GetFileListCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/VelraTecDownloadWebService/Service/GetFileList", RequestNamespace:="http://localhost/VelraTecDownloadWebService/Service", ResponseNamespace:="http://localhost/VelraTecDownloadWebService/Service", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFileList(ByVal SecCode As String) As String
            ' Invoke sends the SOAP request synchronously and returns the response parts; element
            ' 0 holds the service's return value.
            Dim results() As Object = Me.Invoke("GetFileList", New Object() {SecCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFileList(ByVal SecCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the call without blocking; the result is read by passing the returned
            ' IAsyncResult to EndGetFileList.
            Return Me.BeginInvoke("GetFileList", New Object() {SecCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFileList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFileListAsync(ByVal SecCode As String)
            Me.GetFileListAsync(SecCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFileListAsync(ByVal SecCode As String, ByVal userState As Object)
            ' The delegate is built only on the first call, so repeated async calls share one
            ' instance.
            If (Me.GetFileListOperationCompleted Is Nothing) Then
                Me.GetFileListOperationCompleted = AddressOf Me.OnGetFileListOperationCompleted
            End If
            ' userState travels with the call and comes back in the completed event; CancelAsync
            ' uses it to identify which call to cancel.
            Me.InvokeAsync("GetFileList", New Object() {SecCode}, Me.GetFileListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFileListOperationCompleted(ByVal arg As Object)
            ' With no subscribers the reply is dropped without building event args.
            If (Not (Me.GetFileListCompletedEvent) Is Nothing) Then
                ' InvokeAsync passes an InvokeCompletedEventArgs as the callback argument, so this
                ' cast matches what the base class supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFileListCompleted(Me, New GetFileListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Event DownloadFileCompleted As DownloadFileCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/VelraTecDownloadWebService/Service/DownloadFile", RequestNamespace:="http://localhost/VelraTecDownloadWebService/Service", ResponseNamespace:="http://localhost/VelraTecDownloadWebService/Service", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DownloadFile(ByRef FileName As String, ByVal SecCode As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' FileName is sent as an in/out parameter; the reply carries the byte content in
            ' element 0 and the updated FileName in element 1.
            Dim results() As Object = Me.Invoke("DownloadFile", New Object() {FileName, SecCode})
            ' Overwrites the caller's variable with the name the service returned, which may
            ' differ from the name that was sent.
            FileName = CType(results(1),String)
            ' The bytes arrive as base64 text in the XML and are decoded into a byte array, as the
            ' return attribute declares.
            Return CType(results(0),Byte())
        End Function
        
        '''<remarks/>
        Public Function BeginDownloadFile(ByVal FileName As String, ByVal SecCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DownloadFile", New Object() {FileName, SecCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDownloadFile(ByVal asyncResult As System.IAsyncResult, ByRef FileName As String) As Byte()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same in/out handling as DownloadFile: element 1 replaces the caller's FileName.
            FileName = CType(results(1),String)
            Return CType(results(0),Byte())
        End Function
        
        '''<remarks/>
        Public Overloads Sub DownloadFileAsync(ByVal FileName As String, ByVal SecCode As String)
            Me.DownloadFileAsync(FileName, SecCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DownloadFileAsync(ByVal FileName As String, ByVal SecCode As String, ByVal userState As Object)
            If (Me.DownloadFileOperationCompleted Is Nothing) Then
                Me.DownloadFileOperationCompleted = AddressOf Me.OnDownloadFileOperationCompleted
            End If
            ' Both arguments go out as values. The returned name reaches the caller only through
            ' DownloadFileCompletedEventArgs.FileName.
            Me.InvokeAsync("DownloadFile", New Object() {FileName, SecCode}, Me.DownloadFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnDownloadFileOperationCompleted(ByVal arg As Object)
            If (Not (Me.DownloadFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DownloadFileCompleted(Me, New DownloadFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Event SetAuthenticationCompleted As SetAuthenticationCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/VelraTecDownloadWebService/Service/SetAuthentication", RequestNamespace:="http://localhost/VelraTecDownloadWebService/Service", ResponseNamespace:="http://localhost/VelraTecDownloadWebService/Service", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetAuthentication(ByVal SecCode As String) As String
            ' Element 0 is the string the service returns for the supplied code.
            Dim results() As Object = Me.Invoke("SetAuthentication", New Object() {SecCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSetAuthentication(ByVal SecCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SetAuthentication", New Object() {SecCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSetAuthentication(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SetAuthenticationAsync(ByVal SecCode As String)
            Me.SetAuthenticationAsync(SecCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SetAuthenticationAsync(ByVal SecCode As String, ByVal userState As Object)
            If (Me.SetAuthenticationOperationCompleted Is Nothing) Then
                Me.SetAuthenticationOperationCompleted = AddressOf Me.OnSetAuthenticationOperationCompleted
            End If
            Me.InvokeAsync("SetAuthentication", New Object() {SecCode}, Me.SetAuthenticationOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetAuthenticationOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetAuthenticationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetAuthenticationCompleted(Me, New SetAuthenticationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Asks the base class to cancel the pending InvokeAsync call that was started with
            ' this same userState.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats a URL as local only if it names localhost, in any letter case, on a port of 1024
        ''' or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or an empty string counts as not local, which keeps the Uri constructor from
            ' being reached with no text.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Relative or malformed text makes the Uri constructor throw, and the exception
            ' reaches whoever set Url.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetFileListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw response parts from the call, read only through the properties below.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' RaiseExceptionIfNecessary throws when the call failed or was cancelled, so
                ' Result never returns data from an unsuccessful call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DownloadFileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                ' Element 0 is the downloaded content.
                Return CType(Me.results(0),Byte())
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property FileName() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Element 1 is the file name returned by the service, matching the ByRef FileName
                ' of the synchronous call.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SetAuthenticationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub GetFileListCompletedEventHandler(ByVal sender As Object, ByVal e As GetFileListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub SetAuthenticationCompletedEventHandler(ByVal sender As Object, ByVal e As SetAuthenticationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub DownloadFileCompletedEventHandler(ByVal sender As Object, ByVal e As DownloadFileCompletedEventArgs)
    
End Namespace
