' Acts as a SOAP client for a web service with three operations, and each returns a DataSet:
' properties for one control given its URL, properties for all controls, and all controls.
' Synchronous calls go through Invoke and cast the first result element to DataSet. Asynchronous
' calls go through InvokeAsync with a cached callback, which wraps the completion data in an
' operation-specific event args object and raises the matching Completed event. A shared flag
' records whether the caller chose UseDefaultCredentials, so that credentials switched on
' automatically for a localhost service are switched off when Url moves to a non-local address.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ws_WCWebControlService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WCWebControlServiceSoap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class WCWebControlService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for the async path, created on the first async call and reused
        ''' afterwards so each call does not allocate a new delegate.
        ''' </summary>
        Private GetWebControlPropertiesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllWebControlPropertiesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllWebControlsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while default credentials were turned on automatically for a local URL; once
        ''' true, the Url setter never changes UseDefaultCredentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Reads the endpoint from application settings, then decides whether credentials were
        ''' chosen automatically or should be left to the caller.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = Global.BelreNo.My.MySettings.Default.BelreNo_ws_WCWebControlService_WCWebControlService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through the shadowed property sets the flag to true, so the next line
                ' must follow it to mark this choice as automatic.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the credential setting is treated as the caller's,
                ' which keeps later Url changes from touching it.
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
        
        ''' <summary>
        ''' Any explicit assignment marks the choice as the caller's, so later Url changes keep it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event GetWebControlPropertiesCompleted As GetWebControlPropertiesCompletedEventHandler
        
        Public Event GetAllWebControlPropertiesCompleted As GetAllWebControlPropertiesCompletedEventHandler
        
        Public Event GetAllWebControlsCompleted As GetAllWebControlsCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetWebControlProperties", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWebControlProperties(ByVal ControlURL As String) As System.Data.DataSet
            ' Invoke looks up this method's SOAP attribute by name and sends ControlURL as the
            ' only request parameter; element 0 of the returned array is the operation's return
            ' value.
            Dim results() As Object = Me.Invoke("GetWebControlProperties", New Object() {ControlURL})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetWebControlPropertiesAsync(ByVal ControlURL As String)
            Me.GetWebControlPropertiesAsync(ControlURL, Nothing)
        End Sub
        
        Public Overloads Sub GetWebControlPropertiesAsync(ByVal ControlURL As String, ByVal userState As Object)
            ' Lazy creation means the handler is bound only if the async form is ever used.
            If (Me.GetWebControlPropertiesOperationCompleted Is Nothing) Then
                Me.GetWebControlPropertiesOperationCompleted = AddressOf Me.OnGetWebControlPropertiesOperationCompleted
            End If
            ' userState travels back in the event args and is also the key that CancelAsync uses
            ' to find this call.
            Me.InvokeAsync("GetWebControlProperties", New Object() {ControlURL}, Me.GetWebControlPropertiesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetWebControlPropertiesOperationCompleted(ByVal arg As Object)
            ' The compiler-provided event backing field is Nothing when no handler is attached,
            ' and in that case the completion is dropped silently.
            If (Not (Me.GetWebControlPropertiesCompletedEvent) Is Nothing) Then
                ' The protocol base class delivers an InvokeCompletedEventArgs, which holds the
                ' results array, any error, the cancelled flag and the caller's state.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetWebControlPropertiesCompleted(Me, New GetWebControlPropertiesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetAllWebControlProperties", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllWebControlProperties() As System.Data.DataSet
            ' New Object(-1) {} is an empty array because this operation takes no parameters.
            Dim results() As Object = Me.Invoke("GetAllWebControlProperties", New Object(-1) {})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetAllWebControlPropertiesAsync()
            Me.GetAllWebControlPropertiesAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetAllWebControlPropertiesAsync(ByVal userState As Object)
            If (Me.GetAllWebControlPropertiesOperationCompleted Is Nothing) Then
                Me.GetAllWebControlPropertiesOperationCompleted = AddressOf Me.OnGetAllWebControlPropertiesOperationCompleted
            End If
            ' Same async pattern as the single-control call, with no request arguments.
            Me.InvokeAsync("GetAllWebControlProperties", New Object(-1) {}, Me.GetAllWebControlPropertiesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllWebControlPropertiesOperationCompleted(ByVal arg As Object)
            ' Skips building event args when nobody is listening.
            If (Not (Me.GetAllWebControlPropertiesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllWebControlPropertiesCompleted(Me, New GetAllWebControlPropertiesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetAllWebControls", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllWebControls() As System.Data.DataSet
            ' Returns the list of controls as element 0 of the result array, cast to DataSet.
            Dim results() As Object = Me.Invoke("GetAllWebControls", New Object(-1) {})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetAllWebControlsAsync()
            Me.GetAllWebControlsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetAllWebControlsAsync(ByVal userState As Object)
            If (Me.GetAllWebControlsOperationCompleted Is Nothing) Then
                Me.GetAllWebControlsOperationCompleted = AddressOf Me.OnGetAllWebControlsOperationCompleted
            End If
            ' Results arrive on GetAllWebControlsCompleted and should be read through its Result
            ' property.
            Me.InvokeAsync("GetAllWebControls", New Object(-1) {}, Me.GetAllWebControlsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllWebControlsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllWebControlsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllWebControlsCompleted(Me, New GetAllWebControlsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending async call started with the same userState; its Completed event then
        ''' reports Cancelled and reading Result throws.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' A missing URL counts as non-local, so the constructor and the Url setter can
                ' call this before any endpoint is set.
                Return false
            End If
            ' A relative or malformed string makes the Uri constructor throw UriFormatException,
            ' which propagates to the Url setter or constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetWebControlPropertiesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the operation's return values as passed in from the completion callback; Result
        ''' reads only element 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to this assembly, where the proxy's completion handler builds
        ''' it from InvokeCompletedEventArgs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Throws if the call failed or was cancelled, so the DataSet cast below runs only
                ' after a successful call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetAllWebControlPropertiesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Guards the cast the same way, so handlers should check Error or Cancelled before
                ' reading Result to avoid an exception.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetAllWebControlsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is stored as received and unwrapped only when Result is read.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Rethrows any failure or cancellation before element 0 is cast to the DataSet of
                ' controls.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
End Namespace
