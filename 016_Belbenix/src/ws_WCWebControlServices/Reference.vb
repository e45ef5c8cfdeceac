' Calls a remote SOAP web service with three operations that each return a DataSet: the properties
' of one control given its URL, the properties of all controls, and the list of all controls. Each
' operation is offered three ways: a blocking call through Invoke, a Begin/End pair through
' BeginInvoke and EndInvoke, and an event-based Async method. The Async method's completion
' callback wraps the base class's InvokeCompletedEventArgs in a typed event-args class and raises
' a matching Completed event. The constructor sets the endpoint address. The shadowed Url and
' UseDefaultCredentials properties share a private flag, so default credentials switched on for a
' local endpoint are switched off again when the address moves elsewhere, unless a caller set
' them.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ws_WCWebControlServices
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WCWebControlServiceSoap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class WCWebControlService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these three callback fields is created on the first Async call of its operation
        ''' and reused by later calls, so each delegate is built at most once per instance.
        ''' </summary>
        Private GetWebControlPropertiesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllWebControlPropertiesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllWebControlsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while the constructor's automatic choice of default credentials for a local
        ''' address stands; any caller assignment to UseDefaultCredentials, or a non-local address
        ''' at construction, makes it True. The Url setter reads it to decide whether to undo that
        ''' automatic choice.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' The address comes from the application instance setting, and assigning through
            ' Me.Url runs the shadowed setter below rather than the base property directly.
            Me.Url = BelreNo.WC_ApplicationManager.ApplicationInstance.BelbeNix_Server_ws_WCWebControlServices_WCWebControlService
            ' The order below matters: the shadowed UseDefaultCredentials setter marks the value
            ' explicit, so the flag must be reset to False afterwards to record this as an
            ' automatic choice that a later Url change may reverse.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local address marks the setting as explicit, so the Url setter will never
                ' alter credentials for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Credentials are switched off only when all three conditions hold: the current
                ' address is local, no caller chose the credentials, and the new address is not
                ' local. Example: the constructor picks localhost on port 8080 and turns
                ' credentials on with the flag False. Setting Url to a remote host then turns them
                ' off, while moving to another local port keeps them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' MyBase is used so the flag stays False and the choice is still treated as
                    ' automatic.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base address changes only after the check, because the check must read the
                ' old address.
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Any caller assignment, even one repeating the current value, counts as explicit
                ' and stops the Url setter from resetting credentials later.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event GetWebControlPropertiesCompleted As GetWebControlPropertiesCompletedEventHandler
        
        Public Event GetAllWebControlPropertiesCompleted As GetAllWebControlPropertiesCompletedEventHandler
        
        Public Event GetAllWebControlsCompleted As GetAllWebControlsCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetWebControlProperties", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWebControlProperties(ByVal ControlURL As String) As System.Data.DataSet
            ' Invoke sends ControlURL as the only request parameter and blocks until the reply
            ' arrives. The first response value is the DataSet, and a SOAP fault from the service
            ' surfaces here as an exception.
            Dim results() As Object = Me.Invoke("GetWebControlProperties", New Object() {ControlURL})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetWebControlProperties(ByVal ControlURL As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking; the returned IAsyncResult must be passed
            ' to EndGetWebControlProperties to obtain the DataSet.
            Return Me.BeginInvoke("GetWebControlProperties", New Object() {ControlURL}, callback, asyncState)
        End Function
        
        Public Function EndGetWebControlProperties(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' EndInvoke waits for the call if it is still running and rethrows any error the call
            ' raised.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetWebControlPropertiesAsync(ByVal ControlURL As String)
            ' Nothing is passed as user state, so the completion event carries no token and
            ' CancelAsync cannot single out this call.
            Me.GetWebControlPropertiesAsync(ControlURL, Nothing)
        End Sub
        
        Public Overloads Sub GetWebControlPropertiesAsync(ByVal ControlURL As String, ByVal userState As Object)
            If (Me.GetWebControlPropertiesOperationCompleted Is Nothing) Then
                Me.GetWebControlPropertiesOperationCompleted = AddressOf Me.OnGetWebControlPropertiesOperationCompleted
            End If
            ' InvokeAsync runs the request in the background and calls the stored callback on the
            ' context captured at this call, passing it an InvokeCompletedEventArgs.
            Me.InvokeAsync("GetWebControlProperties", New Object() {ControlURL}, Me.GetWebControlPropertiesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetWebControlPropertiesOperationCompleted(ByVal arg As Object)
            ' The event's backing field is Nothing while no handler is attached, so the result is
            ' dropped without building event args.
            If (Not (Me.GetWebControlPropertiesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Reading Result on these args rethrows the call's error instead of returning a
                ' DataSet.
                RaiseEvent GetWebControlPropertiesCompleted(Me, New GetWebControlPropertiesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetAllWebControlProperties", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllWebControlProperties() As System.Data.DataSet
            ' The operation takes no parameters, so an empty argument array is sent.
            Dim results() As Object = Me.Invoke("GetAllWebControlProperties", New Object(-1) {})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetAllWebControlProperties(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The returned IAsyncResult must go to EndGetAllWebControlProperties.
            Return Me.BeginInvoke("GetAllWebControlProperties", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetAllWebControlProperties(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Blocks until the call finishes if needed and rethrows its error, if any.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetAllWebControlPropertiesAsync()
            Me.GetAllWebControlPropertiesAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetAllWebControlPropertiesAsync(ByVal userState As Object)
            ' The callback is bound on first use only.
            If (Me.GetAllWebControlPropertiesOperationCompleted Is Nothing) Then
                Me.GetAllWebControlPropertiesOperationCompleted = AddressOf Me.OnGetAllWebControlPropertiesOperationCompleted
            End If
            Me.InvokeAsync("GetAllWebControlProperties", New Object(-1) {}, Me.GetAllWebControlPropertiesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllWebControlPropertiesOperationCompleted(ByVal arg As Object)
            ' Without subscribers, the completed result is discarded.
            If (Not (Me.GetAllWebControlPropertiesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllWebControlPropertiesCompleted(Me, New GetAllWebControlPropertiesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetAllWebControls", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllWebControls() As System.Data.DataSet
            ' Returns the list of all controls as the first response value.
            Dim results() As Object = Me.Invoke("GetAllWebControls", New Object(-1) {})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetAllWebControls(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The returned IAsyncResult must be handed to EndGetAllWebControls.
            Return Me.BeginInvoke("GetAllWebControls", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetAllWebControls(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Rethrows any error raised by the call started in BeginGetAllWebControls.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetAllWebControlsAsync()
            Me.GetAllWebControlsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetAllWebControlsAsync(ByVal userState As Object)
            ' The callback is bound on first use only, as for the other operations.
            If (Me.GetAllWebControlsOperationCompleted Is Nothing) Then
                Me.GetAllWebControlsOperationCompleted = AddressOf Me.OnGetAllWebControlsOperationCompleted
            End If
            Me.InvokeAsync("GetAllWebControls", New Object(-1) {}, Me.GetAllWebControlsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllWebControlsOperationCompleted(ByVal arg As Object)
            ' The event is raised only when a handler is attached, with error, cancel state and
            ' user state copied into the typed args.
            If (Not (Me.GetAllWebControlsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllWebControlsCompleted(Me, New GetAllWebControlsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending event-based call whose user state matches the given object; its
        ''' Completed event then reports Cancelled as True.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats an address as local when its host is localhost in any letter case and its port is
        ''' 1024 or higher. For example, localhost on port 8080 gives True, while localhost on
        ''' default port 80, or another host on 8080, gives False. A Nothing address returns False
        ''' before any parsing.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetWebControlPropertiesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the response values of the completed call; the first is the DataSet.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Throws if the call failed (a TargetInvocationException wrapping the error) or
                ' was cancelled (an InvalidOperationException), so results(0) is read only after
                ' success.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetAllWebControlPropertiesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the response values; the first is the DataSet of all control properties.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Throws on failure or cancellation before the result array is touched.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetAllWebControlsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the response values; the first is the DataSet listing all controls.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Throws on failure or cancellation, so callers should check Error or Cancelled
                ' before reading Result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
End Namespace
