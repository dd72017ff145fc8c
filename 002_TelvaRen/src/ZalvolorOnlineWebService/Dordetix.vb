Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ZalvolorOnlineWebService
    
    ''' <summary>
    ''' Client proxy for the SOAP service bound as DordetixSoap. Each operation can be called in
    ''' three ways: as a blocking call, as a Begin/End pair built on IAsyncResult, or through two
    ''' *Async overloads that report back through a *Completed event. Every form passes the
    ''' operation name and an ordered argument array to the inherited Invoke, BeginInvoke or
    ''' InvokeAsync. Those serialize the arguments as document/literal wrapped SOAP and return an
    ''' Object array: slot 0 holds the return value, and the later slots hold the ByRef values in
    ''' declaration order. DebuggerStepThrough makes the debugger step over these members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="DordetixSoap", [Namespace]:="http://localhost/Hello/dordetix")>  _
    Public Class Dordetix
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate that InvokeAsync calls when a FireQueryAsync request finishes. It
        ''' stays Nothing until the first FireQueryAsync call creates it, and every later call
        ''' reuses it. The sixteen fields below follow the same scheme, each for its own operation.
        ''' </summary>
        Private FireQueryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound on first use to OnRetrDataOperationCompleted. That handler passes the whole result
        ''' array on, so the DataSet in slot 1 reaches RetrDataCompleted handlers as well as the
        ''' return value.
        ''' </summary>
        Private RetrDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FillDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRowOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoginOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoginWithoutCardOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetLoginStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound on first use to OnDownloadFileOperationCompleted. The array it receives carries
        ''' both the file bytes and the returned FileName.
        ''' </summary>
        Private DownloadFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetAuthenticationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFileListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UploadFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetValidOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetValidOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' CheckConn and GetIp take no arguments, so their completion delegates are created the
        ''' same way but are invoked with empty argument arrays.
        ''' </summary>
        Private CheckConnOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetIpOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Becomes True once a caller assigns UseDefaultCredentials, or when the first endpoint is
        ''' not local. While it is False, the Url setter may switch default credentials off when the
        ''' endpoint moves from a local address to a non-local one.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Starts from the base proxy defaults, then chooses the endpoint and the credential mode.
        ''' The order of the steps below matters because the shadowed setters change the explicit
        ''' flag as a side effect.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Goes through the shadowed Url setter. MyBase.Url is still Nothing at this point, so
            ' IsLocalFileSystemWebService returns False inside the setter and its credential
            ' branch is skipped.
            Me.Url = Global.TelvaRen.My.MySettings.Default.TelvaRen_ZalvolorOnlineWebService_Dordetix
            ' For a localhost endpoint on port 1024 or above, the process's default credentials
            ' are sent. Otherwise the base default is left alone and the choice is frozen as
            ' explicit, so later Url changes never alter it.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Goes through the shadowed UseDefaultCredentials setter, which also sets
                ' useDefaultCredentialsSetExplicitly to True.
                Me.UseDefaultCredentials = true
                ' Must come after the previous line. It undoes the setter's side effect, so this
                ' credential choice counts as automatic and the Url setter can still reverse it.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local starting endpoint marks the credential setting as explicit. As a
                ' result, pointing Url at localhost later never turns default credentials on or
                ' off.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Declared Shadows rather than Overrides. This logic therefore runs only when the proxy is
        ''' used through a Dordetix reference; code that holds it as SoapHttpClientProtocol calls
        ''' the base Url directly and skips the credential handling.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Only an automatic choice is undone. Example: the proxy is constructed for host
                ' localhost on port 8080, which turns default credentials on with the flag False.
                ' If Url is then set to a remote host, all three tests pass and default
                ' credentials are dropped. Had the caller assigned UseDefaultCredentials itself,
                ' the flag would be True and the setting would stay.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes to MyBase directly, so the explicit flag stays False. The shadowed
                    ' setter would set it to True.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The old URL is tested before this assignment. Assigning first would make the
                ' check compare the new URL with itself.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment made through this class is recorded as
        ''' a deliberate choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' From here on the Url setter leaves credentials alone. Only the constructor's
                ' reset ever writes False, and it runs before any caller can reach this setter.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised by OnFireQueryOperationCompleted when a FireQueryAsync request ends, with the
        ''' outcome or the error wrapped in FireQueryCompletedEventArgs. InvokeAsync delivers it on
        ''' the synchronization context that was current when the *Async method was called. Each
        ''' event below works the same way for its own operation.
        ''' </summary>
        Public Event FireQueryCompleted As FireQueryCompletedEventHandler
        
        ''' <summary>
        ''' Carries both the return value and the DataSet from slots 0 and 1, because
        ''' OnRetrDataOperationCompleted passes the whole result array.
        ''' </summary>
        Public Event RetrDataCompleted As RetrDataCompletedEventHandler
        
        Public Event SaveDataCompleted As SaveDataCompletedEventHandler
        
        Public Event FillDataCompleted As FillDataCompletedEventHandler
        
        Public Event GetDataCompleted As GetDataCompletedEventHandler
        
        Public Event GetRowCompleted As GetRowCompletedEventHandler
        
        Public Event LoginCompleted As LoginCompletedEventHandler
        
        Public Event LoginWithoutCardCompleted As LoginWithoutCardCompletedEventHandler
        
        Public Event GetLoginStatusCompleted As GetLoginStatusCompletedEventHandler
        
        ''' <summary>
        ''' Its arguments hold the downloaded bytes in slot 0 and the returned FileName in slot 1.
        ''' </summary>
        Public Event DownloadFileCompleted As DownloadFileCompletedEventHandler
        
        Public Event SetAuthenticationCompleted As SetAuthenticationCompletedEventHandler
        
        Public Event GetFileListCompleted As GetFileListCompletedEventHandler
        
        Public Event UploadFileCompleted As UploadFileCompletedEventHandler
        
        Public Event SetValidCompleted As SetValidCompletedEventHandler
        
        Public Event GetValidCompleted As GetValidCompletedEventHandler
        
        Public Event CheckConnCompleted As CheckConnCompletedEventHandler
        
        Public Event GetIpCompleted As GetIpCompletedEventHandler
        
        ''' <summary>
        ''' Sends Query, Dsn, UID and Pwd in that order and blocks until the response arrives. The
        ''' SoapDocumentMethod attribute fixes the SOAPAction header and the namespaces of the
        ''' request and response wrapper elements. The string passed to Invoke must match this
        ''' method's name, because the base class finds the attribute by looking the method up by
        ''' that name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Hello/dordetix/FireQuery", RequestNamespace:="http://localhost/Hello/dordetix", ResponseNamespace:="http://localhost/Hello/dordetix", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FireQuery(ByVal Query As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String) As Boolean
            ' SOAP faults and transport failures surface here as exceptions thrown by Invoke, and
            ' this method does not catch them.
            Dim results() As Object = Me.Invoke("FireQuery", New Object() {Query, Dsn, UID, Pwd})
            ' Slot 0 holds the deserialized return element, and CType converts it to Boolean.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The returned IAsyncResult must be passed to
        ''' EndFireQuery to collect the result or any exception.
        ''' </summary>
        Public Function BeginFireQuery(ByVal Query As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FireQuery", New Object() {Query, Dsn, UID, Pwd}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks if the request is still running. Any failure of the request is thrown here, not
        ''' from BeginFireQuery.
        ''' </summary>
        Public Function EndFireQuery(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Passes no user state, so handlers of FireQueryCompleted see UserState as Nothing.
        ''' </summary>
        Public Overloads Sub FireQueryAsync(ByVal Query As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String)
            Me.FireQueryAsync(Query, Dsn, UID, Pwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once, and the outcome arrives only through FireQueryCompleted. userState is
        ''' handed back unchanged in the event arguments, so a handler can tell overlapping calls
        ''' apart.
        ''' </summary>
        Public Overloads Sub FireQueryAsync(ByVal Query As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String, ByVal userState As Object)
            ' Creates the delegate on first use and caches it in the field, so repeated calls do
            ' not allocate a new one.
            If (Me.FireQueryOperationCompleted Is Nothing) Then
                Me.FireQueryOperationCompleted = AddressOf Me.OnFireQueryOperationCompleted
            End If
            ' Uses the same argument order as the synchronous FireQuery. The base class later
            ' calls the cached delegate with an InvokeCompletedEventArgs.
            Me.InvokeAsync("FireQuery", New Object() {Query, Dsn, UID, Pwd}, Me.FireQueryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the InvokeAsync request completes. If no handler is attached, the result and
        ''' any error it carries are dropped without notice.
        ''' </summary>
        Private Sub OnFireQueryOperationCompleted(ByVal arg As Object)
            ' FireQueryCompletedEvent is the hidden delegate field that VB creates for the
            ' FireQueryCompleted event. It is Nothing while no handler is subscribed.
            If (Not (Me.FireQueryCompletedEvent) Is Nothing) Then
                ' The cast exposes Results, Error, Cancelled and UserState from the object the
                ' base class passed in.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies Error, Cancelled and UserState across unchanged, together with the raw
                ' Results array.
                RaiseEvent FireQueryCompleted(Me, New FireQueryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ds is ByRef. Its current contents are sent first, followed by TbName, Query, Dsn, UID
        ''' and Pwd, and after the call the caller's variable is reassigned to the DataSet found in
        ''' slot 1 of the response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Hello/dordetix/RetrData", RequestNamespace:="http://localhost/Hello/dordetix", ResponseNamespace:="http://localhost/Hello/dordetix", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrData(ByRef ds As System.Data.DataSet, ByVal TbName As String, ByVal Query As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String) As Object
            ' ds goes into the argument array by value. Writing it back therefore has to happen
            ' explicitly on the next line, not through the array.
            Dim results() As Object = Me.Invoke("RetrData", New Object() {ds, TbName, Query, Dsn, UID, Pwd})
            ' Slot 1 is the first ByRef value. Reading it before returning is what makes ds behave
            ' as an in/out parameter over SOAP.
            ds = CType(results(1),System.Data.DataSet)
            ' Returned as Object with no cast, so the caller must convert it to whatever type it
            ' expects.
            Return results(0)
        End Function
        
        ''' <summary>
        ''' ds is ByVal here. The updated DataSet can only be obtained through EndRetrData's ByRef
        ''' argument.
        ''' </summary>
        Public Function BeginRetrData(ByVal ds As System.Data.DataSet, ByVal TbName As String, ByVal Query As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RetrData", New Object() {ds, TbName, Query, Dsn, UID, Pwd}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pass the variable that should receive the DataSet. It is overwritten even when the
        ''' caller only wants the return value.
        ''' </summary>
        Public Function EndRetrData(ByVal asyncResult As System.IAsyncResult, ByRef ds As System.Data.DataSet) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ds = CType(results(1),System.Data.DataSet)
            Return results(0)
        End Function
        
        ''' <summary>
        ''' The DataSet is sent, but no variable is written back. The returned DataSet travels in
        ''' the RetrDataCompleted event arguments instead.
        ''' </summary>
        Public Overloads Sub RetrDataAsync(ByVal ds As System.Data.DataSet, ByVal TbName As String, ByVal Query As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String)
            Me.RetrDataAsync(ds, TbName, Query, Dsn, UID, Pwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' The six request values keep the same order as in RetrData. A change to one form's
        ''' signature must be mirrored in the other forms.
        ''' </summary>
        Public Overloads Sub RetrDataAsync(ByVal ds As System.Data.DataSet, ByVal TbName As String, ByVal Query As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String, ByVal userState As Object)
            If (Me.RetrDataOperationCompleted Is Nothing) Then
                Me.RetrDataOperationCompleted = AddressOf Me.OnRetrDataOperationCompleted
            End If
            Me.InvokeAsync("RetrData", New Object() {ds, TbName, Query, Dsn, UID, Pwd}, Me.RetrDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Hands Results to RetrDataCompletedEventArgs with the return value in slot 0 and the
        ''' DataSet in slot 1.
        ''' </summary>
        Private Sub OnRetrDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RetrDataCompleted(Me, New RetrDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ds is sent ByVal and is not read back. ErrMsg is ByRef: the string the caller holds is
        ''' sent as the last element and then replaced by slot 1 of the response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Hello/dordetix/SaveData", RequestNamespace:="http://localhost/Hello/dordetix", ResponseNamespace:="http://localhost/Hello/dordetix", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveData(ByVal ds As System.Data.DataSet, ByVal TbName As String, ByVal Query As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String, ByRef ErrMsg As String) As Object
            ' ErrMsg is included in the request, so its outgoing value is part of the SOAP body.
            Dim results() As Object = Me.Invoke("SaveData", New Object() {ds, TbName, Query, Dsn, UID, Pwd, ErrMsg})
            ' ErrMsg is overwritten with slot 1 whatever value slot 0 carries, so read both after
            ' the call.
            ErrMsg = CType(results(1),String)
            ' Returned uncast as Object, in the same way as RetrData's result.
            Return results(0)
        End Function
        
        ''' <summary>
        ''' ErrMsg goes in by value here. The text the server returns only comes back through
        ''' EndSaveData.
        ''' </summary>
        Public Function BeginSaveData(ByVal ds As System.Data.DataSet, ByVal TbName As String, ByVal Query As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String, ByVal ErrMsg As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveData", New Object() {ds, TbName, Query, Dsn, UID, Pwd, ErrMsg}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Fills ErrMsg from slot 1 of the completed request before handing back slot 0.
        ''' </summary>
        Public Function EndSaveData(ByVal asyncResult As System.IAsyncResult, ByRef ErrMsg As String) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ErrMsg = CType(results(1),String)
            Return results(0)
        End Function
        
        ''' <summary>
        ''' The outgoing ErrMsg is sent, but the returned one is available only in the
        ''' SaveDataCompleted event arguments.
        ''' </summary>
        Public Overloads Sub SaveDataAsync(ByVal ds As System.Data.DataSet, ByVal TbName As String, ByVal Query As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String, ByVal ErrMsg As String)
            Me.SaveDataAsync(ds, TbName, Query, Dsn, UID, Pwd, ErrMsg, Nothing)
        End Sub
        
        Public Overloads Sub SaveDataAsync(ByVal ds As System.Data.DataSet, ByVal TbName As String, ByVal Query As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String, ByVal ErrMsg As String, ByVal userState As Object)
            ' Lazily binds OnSaveDataOperationCompleted, in the same way as the other operations.
            If (Me.SaveDataOperationCompleted Is Nothing) Then
                Me.SaveDataOperationCompleted = AddressOf Me.OnSaveDataOperationCompleted
            End If
            Me.InvokeAsync("SaveData", New Object() {ds, TbName, Query, Dsn, UID, Pwd, ErrMsg}, Me.SaveDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' If SaveDataCompleted has no subscribers, the returned ErrMsg text is lost along with the
        ''' result.
        ''' </summary>
        Private Sub OnSaveDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveDataCompleted(Me, New SaveDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Err is passed ByVal and is only sent. The response is read only for slot 0, so no text
        ''' from the server reaches the caller through Err.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Hello/dordetix/FillData", RequestNamespace:="http://localhost/Hello/dordetix", ResponseNamespace:="http://localhost/Hello/dordetix", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FillData(ByVal Query As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String, ByVal Err As String) As Object
            ' Five values are sent in order: Query, Dsn, UID, Pwd, Err.
            Dim results() As Object = Me.Invoke("FillData", New Object() {Query, Dsn, UID, Pwd, Err})
            ' Returned as Object without conversion.
            Return results(0)
        End Function
        
        ''' <summary>
        ''' Mirrors FillData's five values. No ByRef value exists, so EndFillData takes only the
        ''' IAsyncResult.
        ''' </summary>
        Public Function BeginFillData(ByVal Query As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String, ByVal Err As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FillData", New Object() {Query, Dsn, UID, Pwd, Err}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads only slot 0, in the same way as the blocking form.
        ''' </summary>
        Public Function EndFillData(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState to the full overload.
        ''' </summary>
        Public Overloads Sub FillDataAsync(ByVal Query As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String, ByVal Err As String)
            Me.FillDataAsync(Query, Dsn, UID, Pwd, Err, Nothing)
        End Sub
        
        ''' <summary>
        ''' Posts the result to FillDataCompleted through the cached OnFillDataOperationCompleted
        ''' delegate.
        ''' </summary>
        Public Overloads Sub FillDataAsync(ByVal Query As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String, ByVal Err As String, ByVal userState As Object)
            If (Me.FillDataOperationCompleted Is Nothing) Then
                Me.FillDataOperationCompleted = AddressOf Me.OnFillDataOperationCompleted
            End If
            Me.InvokeAsync("FillData", New Object() {Query, Dsn, UID, Pwd, Err}, Me.FillDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the raw Results array, so any extra slots the response carries stay available
        ''' to the event arguments.
        ''' </summary>
        Private Sub OnFillDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.FillDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FillDataCompleted(Me, New FillDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the same four values as FireQuery, but reads the reply as a String. Any parsing of
        ''' that String is left to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Hello/dordetix/GetData", RequestNamespace:="http://localhost/Hello/dordetix", ResponseNamespace:="http://localhost/Hello/dordetix", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetData(ByVal Query As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String) As String
            Dim results() As Object = Me.Invoke("GetData", New Object() {Query, Dsn, UID, Pwd})
            ' CType to String. A missing return element comes back as Nothing, not as an empty
            ' string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of GetData. The request is identical and only the completion path differs.
        ''' </summary>
        Public Function BeginGetData(ByVal Query As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetData", New Object() {Query, Dsn, UID, Pwd}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the String from slot 0 once the request finishes, and throws if it failed.
        ''' </summary>
        Public Function EndGetData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetDataAsync(ByVal Query As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String)
            Me.GetDataAsync(Query, Dsn, UID, Pwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts GetData in the background. The String result arrives through GetDataCompleted.
        ''' </summary>
        Public Overloads Sub GetDataAsync(ByVal Query As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String, ByVal userState As Object)
            If (Me.GetDataOperationCompleted Is Nothing) Then
                Me.GetDataOperationCompleted = AddressOf Me.OnGetDataOperationCompleted
            End If
            Me.InvokeAsync("GetData", New Object() {Query, Dsn, UID, Pwd}, Me.GetDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called on the captured context once GetData completes.
        ''' </summary>
        Private Sub OnGetDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDataCompleted(Me, New GetDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has the same argument list and result type as GetData. Only the operation name differs,
        ''' and with it the SOAPAction and the wrapper element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Hello/dordetix/GetRow", RequestNamespace:="http://localhost/Hello/dordetix", ResponseNamespace:="http://localhost/Hello/dordetix", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRow(ByVal Query As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String) As String
            ' Query, Dsn, UID and Pwd go out in this fixed order, which the wrapped SOAP body
            ' follows.
            Dim results() As Object = Me.Invoke("GetRow", New Object() {Query, Dsn, UID, Pwd})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of GetRow with the same four values.
        ''' </summary>
        Public Function BeginGetRow(ByVal Query As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetRow", New Object() {Query, Dsn, UID, Pwd}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes GetRow and converts slot 0 to String.
        ''' </summary>
        Public Function EndGetRow(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetRowAsync(ByVal Query As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String)
            Me.GetRowAsync(Query, Dsn, UID, Pwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches OnGetRowOperationCompleted on first use and queues the request.
        ''' </summary>
        Public Overloads Sub GetRowAsync(ByVal Query As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String, ByVal userState As Object)
            If (Me.GetRowOperationCompleted Is Nothing) Then
                Me.GetRowOperationCompleted = AddressOf Me.OnGetRowOperationCompleted
            End If
            Me.InvokeAsync("GetRow", New Object() {Query, Dsn, UID, Pwd}, Me.GetRowOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetRowCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnGetRowOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRowCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRowCompleted(Me, New GetRowCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' CardNo takes the first place that Query holds in the data calls, and VersionNo is sent
        ''' last. The reply comes back as a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Hello/dordetix/Login", RequestNamespace:="http://localhost/Hello/dordetix", ResponseNamespace:="http://localhost/Hello/dordetix", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Login(ByVal CardNo As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String, ByVal VersionNo As String) As String
            ' Sends five values: CardNo, Dsn, UID, Pwd, VersionNo.
            Dim results() As Object = Me.Invoke("Login", New Object() {CardNo, Dsn, UID, Pwd, VersionNo})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking Login. Pair it with EndLogin on the same proxy.
        ''' </summary>
        Public Function BeginLogin(ByVal CardNo As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String, ByVal VersionNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Login", New Object() {CardNo, Dsn, UID, Pwd, VersionNo}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns Login's String reply from slot 0.
        ''' </summary>
        Public Function EndLogin(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub LoginAsync(ByVal CardNo As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String, ByVal VersionNo As String)
            Me.LoginAsync(CardNo, Dsn, UID, Pwd, VersionNo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background Login. The reply reaches LoginCompleted, with userState returned unchanged.
        ''' </summary>
        Public Overloads Sub LoginAsync(ByVal CardNo As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String, ByVal VersionNo As String, ByVal userState As Object)
            If (Me.LoginOperationCompleted Is Nothing) Then
                Me.LoginOperationCompleted = AddressOf Me.OnLoginOperationCompleted
            End If
            Me.InvokeAsync("Login", New Object() {CardNo, Dsn, UID, Pwd, VersionNo}, Me.LoginOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the Login outcome for LoginCompleted subscribers.
        ''' </summary>
        Private Sub OnLoginOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoginCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoginCompleted(Me, New LoginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as Login, but with CodeNo in the first position. Keep the two argument arrays
        ''' in step if either signature changes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Hello/dordetix/LoginWithoutCard", RequestNamespace:="http://localhost/Hello/dordetix", ResponseNamespace:="http://localhost/Hello/dordetix", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoginWithoutCard(ByVal CodeNo As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String, ByVal VersionNo As String) As String
            ' Sends CodeNo, Dsn, UID, Pwd and VersionNo as the wrapped request body.
            Dim results() As Object = Me.Invoke("LoginWithoutCard", New Object() {CodeNo, Dsn, UID, Pwd, VersionNo})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of LoginWithoutCard.
        ''' </summary>
        Public Function BeginLoginWithoutCard(ByVal CodeNo As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String, ByVal VersionNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LoginWithoutCard", New Object() {CodeNo, Dsn, UID, Pwd, VersionNo}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes LoginWithoutCard and returns slot 0 as a String.
        ''' </summary>
        Public Function EndLoginWithoutCard(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub LoginWithoutCardAsync(ByVal CodeNo As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String, ByVal VersionNo As String)
            Me.LoginWithoutCardAsync(CodeNo, Dsn, UID, Pwd, VersionNo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues LoginWithoutCard. Its result reaches LoginWithoutCardCompleted.
        ''' </summary>
        Public Overloads Sub LoginWithoutCardAsync(ByVal CodeNo As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String, ByVal VersionNo As String, ByVal userState As Object)
            If (Me.LoginWithoutCardOperationCompleted Is Nothing) Then
                Me.LoginWithoutCardOperationCompleted = AddressOf Me.OnLoginWithoutCardOperationCompleted
            End If
            Me.InvokeAsync("LoginWithoutCard", New Object() {CodeNo, Dsn, UID, Pwd, VersionNo}, Me.LoginWithoutCardOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Drops the result silently when no LoginWithoutCardCompleted handler is attached.
        ''' </summary>
        Private Sub OnLoginWithoutCardOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoginWithoutCardCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoginWithoutCardCompleted(Me, New LoginWithoutCardCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes CardNo with Dsn, UID and Pwd, but without VersionNo, and returns a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Hello/dordetix/GetLoginStatus", RequestNamespace:="http://localhost/Hello/dordetix", ResponseNamespace:="http://localhost/Hello/dordetix", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLoginStatus(ByVal CardNo As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String) As String
            ' Four values in the order CardNo, Dsn, UID, Pwd.
            Dim results() As Object = Me.Invoke("GetLoginStatus", New Object() {CardNo, Dsn, UID, Pwd})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of GetLoginStatus.
        ''' </summary>
        Public Function BeginGetLoginStatus(ByVal CardNo As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetLoginStatus", New Object() {CardNo, Dsn, UID, Pwd}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns GetLoginStatus's String from slot 0.
        ''' </summary>
        Public Function EndGetLoginStatus(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetLoginStatusAsync(ByVal CardNo As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String)
            Me.GetLoginStatusAsync(CardNo, Dsn, UID, Pwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background GetLoginStatus, reported through GetLoginStatusCompleted.
        ''' </summary>
        Public Overloads Sub GetLoginStatusAsync(ByVal CardNo As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String, ByVal userState As Object)
            If (Me.GetLoginStatusOperationCompleted Is Nothing) Then
                Me.GetLoginStatusOperationCompleted = AddressOf Me.OnGetLoginStatusOperationCompleted
            End If
            Me.InvokeAsync("GetLoginStatus", New Object() {CardNo, Dsn, UID, Pwd}, Me.GetLoginStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds GetLoginStatusCompletedEventArgs from the completed request.
        ''' </summary>
        Private Sub OnGetLoginStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLoginStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLoginStatusCompleted(Me, New GetLoginStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The return value is marked base64Binary, so the bytes travel as base64 text and are
        ''' decoded back into a Byte array. FileName is ByRef and is replaced by slot 1 of the
        ''' response, so the caller's variable holds whatever name the response returned.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Hello/dordetix/DownloadFile", RequestNamespace:="http://localhost/Hello/dordetix", ResponseNamespace:="http://localhost/Hello/dordetix", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DownloadFile(ByRef FileName As String, ByVal SecCode As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Sends FileName and SecCode. FileName's outgoing value is part of the request.
            Dim results() As Object = Me.Invoke("DownloadFile", New Object() {FileName, SecCode})
            ' Slot 1 holds the returned FileName. It is assigned before the bytes are returned.
            FileName = CType(results(1),String)
            ' Slot 0 holds the decoded bytes. The whole file is held in memory as one array.
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' FileName is ByVal here. The returned name comes back only through EndDownloadFile.
        ''' </summary>
        Public Function BeginDownloadFile(ByVal FileName As String, ByVal SecCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DownloadFile", New Object() {FileName, SecCode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Writes the returned FileName into the caller's variable, then returns the bytes.
        ''' </summary>
        Public Function EndDownloadFile(ByVal asyncResult As System.IAsyncResult, ByRef FileName As String) As Byte()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            FileName = CType(results(1),String)
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub DownloadFileAsync(ByVal FileName As String, ByVal SecCode As String)
            Me.DownloadFileAsync(FileName, SecCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background download. Both the bytes and the returned FileName reach
        ''' DownloadFileCompleted through the Results array.
        ''' </summary>
        Public Overloads Sub DownloadFileAsync(ByVal FileName As String, ByVal SecCode As String, ByVal userState As Object)
            If (Me.DownloadFileOperationCompleted Is Nothing) Then
                Me.DownloadFileOperationCompleted = AddressOf Me.OnDownloadFileOperationCompleted
            End If
            Me.InvokeAsync("DownloadFile", New Object() {FileName, SecCode}, Me.DownloadFileOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Hands the two-slot Results array, bytes then FileName, to
        ''' DownloadFileCompletedEventArgs.
        ''' </summary>
        Private Sub OnDownloadFileOperationCompleted(ByVal arg As Object)
            If (Not (Me.DownloadFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DownloadFileCompleted(Me, New DownloadFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a single SecCode value and reads back a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Hello/dordetix/SetAuthentication", RequestNamespace:="http://localhost/Hello/dordetix", ResponseNamespace:="http://localhost/Hello/dordetix", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetAuthentication(ByVal SecCode As String) As String
            ' A one-element argument array, because the operation takes one parameter.
            Dim results() As Object = Me.Invoke("SetAuthentication", New Object() {SecCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of SetAuthentication.
        ''' </summary>
        Public Function BeginSetAuthentication(ByVal SecCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SetAuthentication", New Object() {SecCode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the String reply from slot 0.
        ''' </summary>
        Public Function EndSetAuthentication(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SetAuthenticationAsync(ByVal SecCode As String)
            Me.SetAuthenticationAsync(SecCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues SetAuthentication. The reply is raised through SetAuthenticationCompleted.
        ''' </summary>
        Public Overloads Sub SetAuthenticationAsync(ByVal SecCode As String, ByVal userState As Object)
            If (Me.SetAuthenticationOperationCompleted Is Nothing) Then
                Me.SetAuthenticationOperationCompleted = AddressOf Me.OnSetAuthenticationOperationCompleted
            End If
            Me.InvokeAsync("SetAuthentication", New Object() {SecCode}, Me.SetAuthenticationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SetAuthenticationCompleted only when it has subscribers.
        ''' </summary>
        Private Sub OnSetAuthenticationOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetAuthenticationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetAuthenticationCompleted(Me, New SetAuthenticationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes SecCode and returns the list as a single String. Splitting it into names is left
        ''' to callers.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Hello/dordetix/GetFileList", RequestNamespace:="http://localhost/Hello/dordetix", ResponseNamespace:="http://localhost/Hello/dordetix", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFileList(ByVal SecCode As String) As String
            ' Sends SecCode alone.
            Dim results() As Object = Me.Invoke("GetFileList", New Object() {SecCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of GetFileList.
        ''' </summary>
        Public Function BeginGetFileList(ByVal SecCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFileList", New Object() {SecCode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the listing String from slot 0.
        ''' </summary>
        Public Function EndGetFileList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFileListAsync(ByVal SecCode As String)
            Me.GetFileListAsync(SecCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background GetFileList, reported through GetFileListCompleted.
        ''' </summary>
        Public Overloads Sub GetFileListAsync(ByVal SecCode As String, ByVal userState As Object)
            If (Me.GetFileListOperationCompleted Is Nothing) Then
                Me.GetFileListOperationCompleted = AddressOf Me.OnGetFileListOperationCompleted
            End If
            Me.InvokeAsync("GetFileList", New Object() {SecCode}, Me.GetFileListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the completed GetFileList result for subscribers.
        ''' </summary>
        Private Sub OnGetFileListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFileListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFileListCompleted(Me, New GetFileListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' FileData is marked base64Binary, so the whole array is encoded as base64 text in one
        ''' request body, which grows it by about a third: 3,000 bytes become 4,000 characters.
        ''' FileName and SecCode follow it, and the reply is a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Hello/dordetix/UploadFile", RequestNamespace:="http://localhost/Hello/dordetix", ResponseNamespace:="http://localhost/Hello/dordetix", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadFile(<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileData() As Byte, ByVal FileName As String, ByVal SecCode As String) As Boolean
            ' Argument order is FileData, FileName, SecCode.
            Dim results() As Object = Me.Invoke("UploadFile", New Object() {FileData, FileName, SecCode})
            ' Converts slot 0 to Boolean.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Begin form of UploadFile. The array is serialized when the request is sent.
        ''' </summary>
        Public Function BeginUploadFile(ByVal FileData() As Byte, ByVal FileName As String, ByVal SecCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UploadFile", New Object() {FileData, FileName, SecCode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns UploadFile's Boolean once the request completes.
        ''' </summary>
        Public Function EndUploadFile(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub UploadFileAsync(ByVal FileData() As Byte, ByVal FileName As String, ByVal SecCode As String)
            Me.UploadFileAsync(FileData, FileName, SecCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background upload, with the Boolean reported through UploadFileCompleted.
        ''' </summary>
        Public Overloads Sub UploadFileAsync(ByVal FileData() As Byte, ByVal FileName As String, ByVal SecCode As String, ByVal userState As Object)
            If (Me.UploadFileOperationCompleted Is Nothing) Then
                Me.UploadFileOperationCompleted = AddressOf Me.OnUploadFileOperationCompleted
            End If
            Me.InvokeAsync("UploadFile", New Object() {FileData, FileName, SecCode}, Me.UploadFileOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Hands the upload outcome to UploadFileCompletedEventArgs.
        ''' </summary>
        Private Sub OnUploadFileOperationCompleted(ByVal arg As Object)
            If (Not (Me.UploadFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UploadFileCompleted(Me, New UploadFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sno is declared Long here and is serialized as an XML long, while GetValid declares its
        ''' Sno as String. The reply is a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Hello/dordetix/SetValid", RequestNamespace:="http://localhost/Hello/dordetix", ResponseNamespace:="http://localhost/Hello/dordetix", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetValid(ByVal Sno As Long, ByVal PCode As String) As Boolean
            ' A Long boxed in the argument array keeps its type for serialization.
            Dim results() As Object = Me.Invoke("SetValid", New Object() {Sno, PCode})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Begin form of SetValid.
        ''' </summary>
        Public Function BeginSetValid(ByVal Sno As Long, ByVal PCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SetValid", New Object() {Sno, PCode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns SetValid's Boolean from slot 0.
        ''' </summary>
        Public Function EndSetValid(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub SetValidAsync(ByVal Sno As Long, ByVal PCode As String)
            Me.SetValidAsync(Sno, PCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background SetValid, reported through SetValidCompleted.
        ''' </summary>
        Public Overloads Sub SetValidAsync(ByVal Sno As Long, ByVal PCode As String, ByVal userState As Object)
            If (Me.SetValidOperationCompleted Is Nothing) Then
                Me.SetValidOperationCompleted = AddressOf Me.OnSetValidOperationCompleted
            End If
            Me.InvokeAsync("SetValid", New Object() {Sno, PCode}, Me.SetValidOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the SetValid outcome for subscribers.
        ''' </summary>
        Private Sub OnSetValidOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetValidCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetValidCompleted(Me, New SetValidCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Location is ByRef. It is sent as the third value and then replaced by slot 1, while the
        ''' Boolean result comes from slot 0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Hello/dordetix/GetValid", RequestNamespace:="http://localhost/Hello/dordetix", ResponseNamespace:="http://localhost/Hello/dordetix", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetValid(ByVal Sno As String, ByVal PCode As String, ByRef Location As String) As Boolean
            ' Sends Sno, PCode and Location in that order.
            Dim results() As Object = Me.Invoke("GetValid", New Object() {Sno, PCode, Location})
            ' Assigns the returned Location before the Boolean is returned.
            Location = CType(results(1),String)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Location is ByVal here. The returned value is available only through EndGetValid.
        ''' </summary>
        Public Function BeginGetValid(ByVal Sno As String, ByVal PCode As String, ByVal Location As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetValid", New Object() {Sno, PCode, Location}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Writes slot 1 into Location and returns slot 0 as a Boolean.
        ''' </summary>
        Public Function EndGetValid(ByVal asyncResult As System.IAsyncResult, ByRef Location As String) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Location = CType(results(1),String)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub GetValidAsync(ByVal Sno As String, ByVal PCode As String, ByVal Location As String)
            Me.GetValidAsync(Sno, PCode, Location, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background GetValid. Location and the Boolean both travel to GetValidCompleted in the
        ''' Results array.
        ''' </summary>
        Public Overloads Sub GetValidAsync(ByVal Sno As String, ByVal PCode As String, ByVal Location As String, ByVal userState As Object)
            If (Me.GetValidOperationCompleted Is Nothing) Then
                Me.GetValidOperationCompleted = AddressOf Me.OnGetValidOperationCompleted
            End If
            Me.InvokeAsync("GetValid", New Object() {Sno, PCode, Location}, Me.GetValidOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the two-slot Results array to GetValidCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetValidOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetValidCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetValidCompleted(Me, New GetValidCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments and returns a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Hello/dordetix/CheckConn", RequestNamespace:="http://localhost/Hello/dordetix", ResponseNamespace:="http://localhost/Hello/dordetix", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckConn() As String
            ' New Object(-1) {} declares an array whose upper bound is -1, which means zero
            ' elements, so the request wrapper has no child elements.
            Dim results() As Object = Me.Invoke("CheckConn", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of CheckConn, with the same empty argument array.
        ''' </summary>
        Public Function BeginCheckConn(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckConn", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns CheckConn's String from slot 0.
        ''' </summary>
        Public Function EndCheckConn(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CheckConnAsync()
            Me.CheckConnAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Background CheckConn, reported through CheckConnCompleted.
        ''' </summary>
        Public Overloads Sub CheckConnAsync(ByVal userState As Object)
            If (Me.CheckConnOperationCompleted Is Nothing) Then
                Me.CheckConnOperationCompleted = AddressOf Me.OnCheckConnOperationCompleted
            End If
            Me.InvokeAsync("CheckConn", New Object(-1) {}, Me.CheckConnOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CheckConnCompleted when it has subscribers.
        ''' </summary>
        Private Sub OnCheckConnOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckConnCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckConnCompleted(Me, New CheckConnCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A second operation without arguments. It returns a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Hello/dordetix/GetIp", RequestNamespace:="http://localhost/Hello/dordetix", ResponseNamespace:="http://localhost/Hello/dordetix", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetIp() As String
            ' An empty argument array, in the same way as CheckConn.
            Dim results() As Object = Me.Invoke("GetIp", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of GetIp.
        ''' </summary>
        Public Function BeginGetIp(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetIp", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns GetIp's String from slot 0.
        ''' </summary>
        Public Function EndGetIp(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetIpAsync()
            Me.GetIpAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Background GetIp, reported through GetIpCompleted.
        ''' </summary>
        Public Overloads Sub GetIpAsync(ByVal userState As Object)
            If (Me.GetIpOperationCompleted Is Nothing) Then
                Me.GetIpOperationCompleted = AddressOf Me.OnGetIpOperationCompleted
            End If
            Me.InvokeAsync("GetIp", New Object(-1) {}, Me.GetIpOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the GetIp outcome for subscribers.
        ''' </summary>
        Private Sub OnGetIpOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetIpCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetIpCompleted(Me, New GetIpCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class, which cancels the pending *Async request started with this
        ''' same userState. That request's completed event then reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for an absolute URL whose host is localhost, in any letter case, and
        ''' whose port is 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing counts as not local. This is the case when the constructor's first Url
            ' assignment tests the base URL before it has been set.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws for a relative or malformed string. That exception passes
            ' out through the Url setter or the constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Worked cases: host localhost with no port uses HTTP's default port 80 and fails the
            ' port test. Host localhost on port 8080 passes. A numeric loopback address on port
            ' 8080 fails, because the host is compared as text and is not resolved.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
