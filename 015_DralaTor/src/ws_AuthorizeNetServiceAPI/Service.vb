' Wraps the SOAP operations of a payment gateway web service in one client class. Each operation
' has a blocking method that serializes its arguments through the inherited Invoke and casts the
' first returned object to a typed response. It also has two Async overloads that start the same
' request through InvokeAsync. Each asynchronous operation lazily creates one callback, which on
' completion unpacks the InvokeCompletedEventArgs and raises the matching Completed event, but
' only when a handler is attached. The endpoint is read from application settings at construction.
' The shadowed Url and UseDefaultCredentials properties share a private flag so that default
' credentials are switched on automatically only for a localhost endpoint on port 1024 or above,
' and switched off again when the client moves away from it, unless the caller chose them.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ws_AuthorizeNetServiceAPI
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="https://api.authorize.net/soap/v1/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ProfileTransAmountType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(DriversLicenseBaseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CreditCardSimpleType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BankAccountBaseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerPaymentProfileBaseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerProfileBaseType))>  _
    Partial Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Callback passed to InvokeAsync for IsAlive. It stays Nothing until IsAliveAsync first
        ''' runs, and after that the same delegate is reused for every later IsAlive call on this
        ''' instance. Each OperationCompleted field below follows this pattern, with one field per
        ''' operation.
        ''' </summary>
        Private IsAliveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for AuthenticateTestAsync. It is built on first use and then shared
        ''' by every AuthenticateTest call on this instance.
        ''' </summary>
        Private AuthenticateTestOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the delegate to OnARBCreateSubscriptionOperationCompleted once
        ''' ARBCreateSubscriptionAsync has run at least once.
        ''' </summary>
        Private ARBCreateSubscriptionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazily built callback for ARBUpdateSubscription. Nothing ever clears it, so one
        ''' allocation serves the client for its whole life.
        ''' </summary>
        Private ARBUpdateSubscriptionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback slot for ARBCancelSubscriptionAsync, Nothing until its first asynchronous call.
        ''' </summary>
        Private ARBCancelSubscriptionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback slot for ARBGetSubscriptionStatusAsync, filled on first use.
        ''' </summary>
        Private ARBGetSubscriptionStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Routes completed CreateCustomerProfile calls to
        ''' OnCreateCustomerProfileOperationCompleted.
        ''' </summary>
        Private CreateCustomerProfileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Routes completed CreateCustomerPaymentProfile calls to their private handler, and is
        ''' created lazily.
        ''' </summary>
        Private CreateCustomerPaymentProfileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazily created callback for CreateCustomerShippingAddressAsync.
        ''' </summary>
        Private CreateCustomerShippingAddressOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazily created callback for GetCustomerProfileAsync.
        ''' </summary>
        Private GetCustomerProfileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetCustomerPaymentProfileAsync, set the first time that method runs.
        ''' </summary>
        Private GetCustomerPaymentProfileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetCustomerShippingAddressAsync, set the first time that method runs.
        ''' </summary>
        Private GetCustomerShippingAddressOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate to OnUpdateCustomerProfileOperationCompleted, created on demand.
        ''' </summary>
        Private UpdateCustomerProfileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate to OnUpdateCustomerPaymentProfileOperationCompleted, created on demand.
        ''' </summary>
        Private UpdateCustomerPaymentProfileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate to OnUpdateCustomerShippingAddressOperationCompleted, created on demand.
        ''' </summary>
        Private UpdateCustomerShippingAddressOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Shared completion callback for DeleteCustomerProfileAsync.
        ''' </summary>
        Private DeleteCustomerProfileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Shared completion callback for DeleteCustomerPaymentProfileAsync.
        ''' </summary>
        Private DeleteCustomerPaymentProfileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Shared completion callback for DeleteCustomerShippingAddressAsync.
        ''' </summary>
        Private DeleteCustomerShippingAddressOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for CreateCustomerProfileTransactionAsync, built once per client
        ''' instance.
        ''' </summary>
        Private CreateCustomerProfileTransactionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for ValidateCustomerPaymentProfileAsync, built once per client
        ''' instance.
        ''' </summary>
        Private ValidateCustomerPaymentProfileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for GetCustomerProfileIdsAsync, built once per client instance.
        ''' </summary>
        Private GetCustomerProfileIdsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for GetHostedProfilePageAsync, built once per client instance.
        ''' </summary>
        Private GetHostedProfilePageOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for UpdateSplitTenderGroupAsync, built once per client instance.
        ''' </summary>
        Private UpdateSplitTenderGroupOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for GetTransactionDetailsAsync, built once per client instance.
        ''' </summary>
        Private GetTransactionDetailsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for GetSettledBatchListAsync, built once per client instance.
        ''' </summary>
        Private GetSettledBatchListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for GetBatchStatisticsAsync, built once per client instance.
        ''' </summary>
        Private GetBatchStatisticsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for GetTransactionListAsync, built once per client instance.
        ''' </summary>
        Private GetTransactionListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for GetUnsettledTransactionListAsync, built once per client
        ''' instance.
        ''' </summary>
        Private GetUnsettledTransactionListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has set UseDefaultCredentials through the shadowed property, or
        ''' when the constructor found a non-local endpoint. While it is False, the Url setter may
        ''' switch default credentials off again when the client leaves a localhost endpoint.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Sets the endpoint and then decides whether default credentials start on. The decision
        ''' depends only on whether the configured URL is a localhost address with a high port.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' The endpoint comes from the application's settings, so pointing the client elsewhere
            ' means changing that setting or assigning Url later. This assignment runs the
            ' shadowed setter, whose credential rule does nothing unless the previous base URL was
            ' local.
            Me.Url = Global.DralaTor.My.MySettings.Default.DralaTor_ws_AuthorizeNetServiceAPI_Service
            ' Example: a setting that names localhost on port 8080 counts as local, so default
            ' credentials are enabled. The same host on port 80, or any other host, leaves them
            ' unchanged.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Goes through the shadowed UseDefaultCredentials setter, which marks the choice
                ' as explicit. The next line must come after this one to clear that mark again.
                Me.UseDefaultCredentials = true
                ' Clearing the flag records that credentials were enabled automatically rather
                ' than by the caller, so a later move to a non-local Url can turn them off.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote endpoint the current credential setting counts as the caller's own,
                ' so later Url changes never alter it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the inherited Url so that changing endpoints can undo credentials that were
        ''' enabled automatically. Code that holds this object through a base-class reference
        ''' reaches the base property and skips that rule.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the old URL was local, the caller did not set
                ' credentials, and the new URL is not local. Example: moving from localhost port
                ' 8080 to a remote host turns default credentials off, while moving between two
                ' localhost ports leaves them on. When the first two conditions hold, a new value
                ' that is not an absolute URI throws here, before the base URL changes.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so that the explicit-choice flag stays
                    ' False.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base URL is replaced only after the check, because the check reads the old
                ' value through MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment through this property, even of the value it already has, counts as the
        ''' caller's decision. After that the Url setter no longer changes it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Sets the real credential option first. Only then does it mark the value as
                ' chosen by the caller.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised from OnIsAliveOperationCompleted when an IsAliveAsync call finishes, fails or is
        ''' cancelled. A handler attached after the call starts but before it ends is still called,
        ''' because the subscriber check happens at completion.
        ''' </summary>
        Public Event IsAliveCompleted As IsAliveCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnAuthenticateTestOperationCompleted for each AuthenticateTestAsync call that
        ''' ends while a handler is attached.
        ''' </summary>
        Public Event AuthenticateTestCompleted As AuthenticateTestCompletedEventHandler
        
        ''' <summary>
        ''' Carries the outcome of ARBCreateSubscriptionAsync, including any error, through
        ''' ARBCreateSubscriptionCompletedEventArgs.
        ''' </summary>
        Public Event ARBCreateSubscriptionCompleted As ARBCreateSubscriptionCompletedEventHandler
        
        ''' <summary>
        ''' Carries the outcome of ARBUpdateSubscriptionAsync through
        ''' ARBUpdateSubscriptionCompletedEventArgs.
        ''' </summary>
        Public Event ARBUpdateSubscriptionCompleted As ARBUpdateSubscriptionCompletedEventHandler
        
        ''' <summary>
        ''' Carries the outcome of ARBCancelSubscriptionAsync through
        ''' ARBCancelSubscriptionCompletedEventArgs.
        ''' </summary>
        Public Event ARBCancelSubscriptionCompleted As ARBCancelSubscriptionCompletedEventHandler
        
        ''' <summary>
        ''' Carries the outcome of ARBGetSubscriptionStatusAsync through its own event-argument
        ''' type.
        ''' </summary>
        Public Event ARBGetSubscriptionStatusCompleted As ARBGetSubscriptionStatusCompletedEventHandler
        
        ''' <summary>
        ''' Signals that a CreateCustomerProfileAsync request has ended, whether it succeeded,
        ''' failed or was cancelled.
        ''' </summary>
        Public Event CreateCustomerProfileCompleted As CreateCustomerProfileCompletedEventHandler
        
        ''' <summary>
        ''' Signals that a CreateCustomerPaymentProfileAsync request has ended.
        ''' </summary>
        Public Event CreateCustomerPaymentProfileCompleted As CreateCustomerPaymentProfileCompletedEventHandler
        
        ''' <summary>
        ''' Signals that a CreateCustomerShippingAddressAsync request has ended.
        ''' </summary>
        Public Event CreateCustomerShippingAddressCompleted As CreateCustomerShippingAddressCompletedEventHandler
        
        ''' <summary>
        ''' Delivers the reply of GetCustomerProfileAsync, or its error, to subscribers.
        ''' </summary>
        Public Event GetCustomerProfileCompleted As GetCustomerProfileCompletedEventHandler
        
        ''' <summary>
        ''' Delivers the reply of GetCustomerPaymentProfileAsync, or its error, to subscribers.
        ''' </summary>
        Public Event GetCustomerPaymentProfileCompleted As GetCustomerPaymentProfileCompletedEventHandler
        
        ''' <summary>
        ''' Delivers the reply of GetCustomerShippingAddressAsync, or its error, to subscribers.
        ''' </summary>
        Public Event GetCustomerShippingAddressCompleted As GetCustomerShippingAddressCompletedEventHandler
        
        ''' <summary>
        ''' Raised when UpdateCustomerProfileAsync completes, provided a handler is attached at that
        ''' moment.
        ''' </summary>
        Public Event UpdateCustomerProfileCompleted As UpdateCustomerProfileCompletedEventHandler
        
        ''' <summary>
        ''' Raised when UpdateCustomerPaymentProfileAsync completes, provided a handler is attached
        ''' at that moment.
        ''' </summary>
        Public Event UpdateCustomerPaymentProfileCompleted As UpdateCustomerPaymentProfileCompletedEventHandler
        
        ''' <summary>
        ''' Raised when UpdateCustomerShippingAddressAsync completes, provided a handler is attached
        ''' at that moment.
        ''' </summary>
        Public Event UpdateCustomerShippingAddressCompleted As UpdateCustomerShippingAddressCompletedEventHandler
        
        ''' <summary>
        ''' Completion notice for DeleteCustomerProfileAsync. Without a subscriber, the outcome of
        ''' that call is discarded.
        ''' </summary>
        Public Event DeleteCustomerProfileCompleted As DeleteCustomerProfileCompletedEventHandler
        
        ''' <summary>
        ''' Completion notice for DeleteCustomerPaymentProfileAsync. Without a subscriber, its
        ''' outcome is discarded.
        ''' </summary>
        Public Event DeleteCustomerPaymentProfileCompleted As DeleteCustomerPaymentProfileCompletedEventHandler
        
        ''' <summary>
        ''' Completion notice for DeleteCustomerShippingAddressAsync. Without a subscriber, its
        ''' outcome is discarded.
        ''' </summary>
        Public Event DeleteCustomerShippingAddressCompleted As DeleteCustomerShippingAddressCompletedEventHandler
        
        ''' <summary>
        ''' Reports the end of a CreateCustomerProfileTransactionAsync call.
        ''' </summary>
        Public Event CreateCustomerProfileTransactionCompleted As CreateCustomerProfileTransactionCompletedEventHandler
        
        ''' <summary>
        ''' Reports the end of a ValidateCustomerPaymentProfileAsync call.
        ''' </summary>
        Public Event ValidateCustomerPaymentProfileCompleted As ValidateCustomerPaymentProfileCompletedEventHandler
        
        ''' <summary>
        ''' Reports the end of a GetCustomerProfileIdsAsync call.
        ''' </summary>
        Public Event GetCustomerProfileIdsCompleted As GetCustomerProfileIdsCompletedEventHandler
        
        ''' <summary>
        ''' Reports the end of a GetHostedProfilePageAsync call.
        ''' </summary>
        Public Event GetHostedProfilePageCompleted As GetHostedProfilePageCompletedEventHandler
        
        ''' <summary>
        ''' Reports the end of an UpdateSplitTenderGroupAsync call.
        ''' </summary>
        Public Event UpdateSplitTenderGroupCompleted As UpdateSplitTenderGroupCompletedEventHandler
        
        ''' <summary>
        ''' Reports the end of a GetTransactionDetailsAsync call.
        ''' </summary>
        Public Event GetTransactionDetailsCompleted As GetTransactionDetailsCompletedEventHandler
        
        ''' <summary>
        ''' Reports the end of a GetSettledBatchListAsync call.
        ''' </summary>
        Public Event GetSettledBatchListCompleted As GetSettledBatchListCompletedEventHandler
        
        ''' <summary>
        ''' Reports the end of a GetBatchStatisticsAsync call.
        ''' </summary>
        Public Event GetBatchStatisticsCompleted As GetBatchStatisticsCompletedEventHandler
        
        ''' <summary>
        ''' Reports the end of a GetTransactionListAsync call.
        ''' </summary>
        Public Event GetTransactionListCompleted As GetTransactionListCompletedEventHandler
        
        ''' <summary>
        ''' Reports the end of a GetUnsettledTransactionListAsync call.
        ''' </summary>
        Public Event GetUnsettledTransactionListCompleted As GetUnsettledTransactionListCompletedEventHandler
        
        ''' <summary>
        ''' Blocking call that sends an IsAlive request with no body parameters and waits for the
        ''' reply. Invoke finds this method's SOAP metadata through the name string, so the string
        ''' and the method name must stay identical. The wrapped, literal style puts the parameters
        ''' as child elements of one element named after the operation. A SOAP fault is thrown to
        ''' the caller as a SoapException and a transport failure as a WebException.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/IsAlive", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsAlive() As ANetApiResponseType
            ' New Object(-1) {} is a zero-length array, matching the empty parameter list. Invoke
            ' expects one array entry per method parameter, in declaration order.
            Dim results() As Object = Me.Invoke("IsAlive", New Object(-1) {})
            ' Invoke returns the deserialized return value as element 0 of its result array. The
            ' cast only converts the type and does not inspect the content of the reply.
            Return CType(results(0),ANetApiResponseType)
        End Function
        
        ''' <summary>
        ''' Starts IsAlive without a user state, so its completion arrives with UserState set to
        ''' Nothing.
        ''' </summary>
        Public Overloads Sub IsAliveAsync()
            Me.IsAliveAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts IsAlive in the background and returns at once, and the result arrives only
        ''' through IsAliveCompleted. userState comes back unchanged in the event arguments and is
        ''' also the key CancelAsync uses to find this call.
        ''' </summary>
        Public Overloads Sub IsAliveAsync(ByVal userState As Object)
            ' The delegate is built once per instance and reused by later calls, rather than
            ' allocated on every request.
            If (Me.IsAliveOperationCompleted Is Nothing) Then
                Me.IsAliveOperationCompleted = AddressOf Me.OnIsAliveOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context. The callback, and with it
            ' the event, therefore runs on the thread that started the call when that thread has a
            ' context, such as a forms UI thread.
            Me.InvokeAsync("IsAlive", New Object(-1) {}, Me.IsAliveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the framework's completion object typed as Object and re-raises it as the event
        ''' for this operation.
        ''' </summary>
        Private Sub OnIsAliveOperationCompleted(ByVal arg As Object)
            ' IsAliveCompletedEvent is the hidden backing delegate of the event, and it is Nothing
            ' when no handler is attached. In that case the outcome is dropped without building
            ' event arguments.
            If (Not (Me.IsAliveCompletedEvent) Is Nothing) Then
                ' InvokeAsync passes an InvokeCompletedEventArgs to this callback. The cast turns
                ' the plain Object back into that type so its fields can be read.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied unchanged into the typed
                ' arguments. Results is the same kind of array the blocking call reads element 0
                ' from.
                RaiseEvent IsAliveCompleted(Me, New IsAliveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends only the merchant credentials and returns the reply as ANetApiResponseType, the
        ''' same response type IsAlive returns.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/AuthenticateTest", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AuthenticateTest(ByVal merchantAuthentication As MerchantAuthenticationType) As ANetApiResponseType
            ' merchantAuthentication is the only entry here. The operations below also pass it
            ' first, so their arrays all start the same way.
            Dim results() As Object = Me.Invoke("AuthenticateTest", New Object() {merchantAuthentication})
            Return CType(results(0),ANetApiResponseType)
        End Function
        
        ''' <summary>
        ''' Convenience overload that forwards with a Nothing user state.
        ''' </summary>
        Public Overloads Sub AuthenticateTestAsync(ByVal merchantAuthentication As MerchantAuthenticationType)
            Me.AuthenticateTestAsync(merchantAuthentication, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of AuthenticateTest. Its outcome, including any SoapException, is
        ''' delivered in the Error of AuthenticateTestCompleted instead of being thrown.
        ''' </summary>
        Public Overloads Sub AuthenticateTestAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal userState As Object)
            If (Me.AuthenticateTestOperationCompleted Is Nothing) Then
                Me.AuthenticateTestOperationCompleted = AddressOf Me.OnAuthenticateTestOperationCompleted
            End If
            ' The operation name and the argument order must match AuthenticateTest, because
            ' InvokeAsync serializes with that method's metadata.
            Me.InvokeAsync("AuthenticateTest", New Object() {merchantAuthentication}, Me.AuthenticateTestOperationCompleted, userState)
        End Sub
        
        Private Sub OnAuthenticateTestOperationCompleted(ByVal arg As Object)
            ' With no subscriber attached, the result of this call is not observed anywhere.
            If (Not (Me.AuthenticateTestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AuthenticateTestCompleted(Me, New AuthenticateTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the credentials and an ARBSubscriptionType and returns an
        ''' ARBCreateSubscriptionResponseType. The subscription object is serialized as it stands
        ''' when the call is made.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/ARBCreateSubscription", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ARBCreateSubscription(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal subscription As ARBSubscriptionType) As ARBCreateSubscriptionResponseType
            ' The array order, credentials then subscription, follows the parameter list. Each
            ' position is written with the type its parameter declares.
            Dim results() As Object = Me.Invoke("ARBCreateSubscription", New Object() {merchantAuthentication, subscription})
            Return CType(results(0),ARBCreateSubscriptionResponseType)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub ARBCreateSubscriptionAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal subscription As ARBSubscriptionType)
            Me.ARBCreateSubscriptionAsync(merchantAuthentication, subscription, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous ARBCreateSubscription, which returns before the request is sent over the
        ''' network. The subscription object should not be modified until
        ''' ARBCreateSubscriptionCompleted fires, since serialization may still be pending.
        ''' </summary>
        Public Overloads Sub ARBCreateSubscriptionAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal subscription As ARBSubscriptionType, ByVal userState As Object)
            If (Me.ARBCreateSubscriptionOperationCompleted Is Nothing) Then
                Me.ARBCreateSubscriptionOperationCompleted = AddressOf Me.OnARBCreateSubscriptionOperationCompleted
            End If
            ' Uses the shared ARBCreateSubscription callback, so every outstanding call reports
            ' through the same event and is told apart only by userState.
            Me.InvokeAsync("ARBCreateSubscription", New Object() {merchantAuthentication, subscription}, Me.ARBCreateSubscriptionOperationCompleted, userState)
        End Sub
        
        Private Sub OnARBCreateSubscriptionOperationCompleted(ByVal arg As Object)
            ' Skips building the event arguments when nobody listens for
            ' ARBCreateSubscriptionCompleted.
            If (Not (Me.ARBCreateSubscriptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ARBCreateSubscriptionCompleted(Me, New ARBCreateSubscriptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends credentials, a numeric subscriptionId and an ARBSubscriptionType, and returns an
        ''' ARBUpdateSubscriptionResponseType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/ARBUpdateSubscription", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ARBUpdateSubscription(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal subscriptionId As Long, ByVal subscription As ARBSubscriptionType) As ARBUpdateSubscriptionResponseType
            ' subscriptionId is boxed into the Object array. As a value type it is always written,
            ' so an unset id goes out as 0. Swapping the Long and the object positions would break
            ' serialization.
            Dim results() As Object = Me.Invoke("ARBUpdateSubscription", New Object() {merchantAuthentication, subscriptionId, subscription})
            Return CType(results(0),ARBUpdateSubscriptionResponseType)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub ARBUpdateSubscriptionAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal subscriptionId As Long, ByVal subscription As ARBSubscriptionType)
            Me.ARBUpdateSubscriptionAsync(merchantAuthentication, subscriptionId, subscription, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of ARBUpdateSubscription. It takes the same three values plus a
        ''' userState that is handed back in ARBUpdateSubscriptionCompleted.
        ''' </summary>
        Public Overloads Sub ARBUpdateSubscriptionAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal subscriptionId As Long, ByVal subscription As ARBSubscriptionType, ByVal userState As Object)
            If (Me.ARBUpdateSubscriptionOperationCompleted Is Nothing) Then
                Me.ARBUpdateSubscriptionOperationCompleted = AddressOf Me.OnARBUpdateSubscriptionOperationCompleted
            End If
            ' Argument order matches the blocking method exactly: credentials, subscriptionId,
            ' subscription.
            Me.InvokeAsync("ARBUpdateSubscription", New Object() {merchantAuthentication, subscriptionId, subscription}, Me.ARBUpdateSubscriptionOperationCompleted, userState)
        End Sub
        
        Private Sub OnARBUpdateSubscriptionOperationCompleted(ByVal arg As Object)
            ' The event is raised only while at least one handler is attached.
            If (Not (Me.ARBUpdateSubscriptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ARBUpdateSubscriptionCompleted(Me, New ARBUpdateSubscriptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends credentials and a subscriptionId only, and returns an
        ''' ARBCancelSubscriptionResponseType. A SOAP fault is thrown as an exception.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/ARBCancelSubscription", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ARBCancelSubscription(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal subscriptionId As Long) As ARBCancelSubscriptionResponseType
            ' Two entries, credentials then the Long id, in the order the parameters are declared.
            Dim results() As Object = Me.Invoke("ARBCancelSubscription", New Object() {merchantAuthentication, subscriptionId})
            Return CType(results(0),ARBCancelSubscriptionResponseType)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub ARBCancelSubscriptionAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal subscriptionId As Long)
            Me.ARBCancelSubscriptionAsync(merchantAuthentication, subscriptionId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts ARBCancelSubscription without blocking, and the reply comes through
        ''' ARBCancelSubscriptionCompleted. This is separate from CancelAsync, which only abandons a
        ''' pending call on the client side.
        ''' </summary>
        Public Overloads Sub ARBCancelSubscriptionAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal subscriptionId As Long, ByVal userState As Object)
            If (Me.ARBCancelSubscriptionOperationCompleted Is Nothing) Then
                Me.ARBCancelSubscriptionOperationCompleted = AddressOf Me.OnARBCancelSubscriptionOperationCompleted
            End If
            ' Sends the same two-element array as the blocking form, through the lazily created
            ' callback.
            Me.InvokeAsync("ARBCancelSubscription", New Object() {merchantAuthentication, subscriptionId}, Me.ARBCancelSubscriptionOperationCompleted, userState)
        End Sub
        
        Private Sub OnARBCancelSubscriptionOperationCompleted(ByVal arg As Object)
            ' Checks for subscribers before unpacking the completion object.
            If (Not (Me.ARBCancelSubscriptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ARBCancelSubscriptionCompleted(Me, New ARBCancelSubscriptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same argument shape as ARBCancelSubscription, but the reply is an
        ''' ARBGetSubscriptionStatusResponseType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/ARBGetSubscriptionStatus", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ARBGetSubscriptionStatus(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal subscriptionId As Long) As ARBGetSubscriptionStatusResponseType
            ' Credentials and subscriptionId, in declaration order.
            Dim results() As Object = Me.Invoke("ARBGetSubscriptionStatus", New Object() {merchantAuthentication, subscriptionId})
            Return CType(results(0),ARBGetSubscriptionStatusResponseType)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub ARBGetSubscriptionStatusAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal subscriptionId As Long)
            Me.ARBGetSubscriptionStatusAsync(merchantAuthentication, subscriptionId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous ARBGetSubscriptionStatus. Its userState lets several pending status queries
        ''' be matched to their replies in ARBGetSubscriptionStatusCompleted.
        ''' </summary>
        Public Overloads Sub ARBGetSubscriptionStatusAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal subscriptionId As Long, ByVal userState As Object)
            If (Me.ARBGetSubscriptionStatusOperationCompleted Is Nothing) Then
                Me.ARBGetSubscriptionStatusOperationCompleted = AddressOf Me.OnARBGetSubscriptionStatusOperationCompleted
            End If
            ' The reply is routed through OnARBGetSubscriptionStatusOperationCompleted.
            Me.InvokeAsync("ARBGetSubscriptionStatus", New Object() {merchantAuthentication, subscriptionId}, Me.ARBGetSubscriptionStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnARBGetSubscriptionStatusOperationCompleted(ByVal arg As Object)
            ' Without a handler, the status reply is not delivered anywhere.
            If (Not (Me.ARBGetSubscriptionStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ARBGetSubscriptionStatusCompleted(Me, New ARBGetSubscriptionStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends credentials, a CustomerProfileType and a ValidationModeEnum, and returns a
        ''' CreateCustomerProfileResponseType. The enum is written as its XML name rather than its
        ''' numeric value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/CreateCustomerProfile", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateCustomerProfile(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal profile As CustomerProfileType, ByVal validationMode As ValidationModeEnum) As CreateCustomerProfileResponseType
            ' Three entries in parameter order. validationMode is boxed as the enum value, and the
            ' serializer converts it to text.
            Dim results() As Object = Me.Invoke("CreateCustomerProfile", New Object() {merchantAuthentication, profile, validationMode})
            Return CType(results(0),CreateCustomerProfileResponseType)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub CreateCustomerProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal profile As CustomerProfileType, ByVal validationMode As ValidationModeEnum)
            Me.CreateCustomerProfileAsync(merchantAuthentication, profile, validationMode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of CreateCustomerProfile. The profile object is read during
        ''' serialization, which may happen after this method has already returned.
        ''' </summary>
        Public Overloads Sub CreateCustomerProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal profile As CustomerProfileType, ByVal validationMode As ValidationModeEnum, ByVal userState As Object)
            If (Me.CreateCustomerProfileOperationCompleted Is Nothing) Then
                Me.CreateCustomerProfileOperationCompleted = AddressOf Me.OnCreateCustomerProfileOperationCompleted
            End If
            ' Same three-element array as the blocking method, reporting through
            ' CreateCustomerProfileCompleted.
            Me.InvokeAsync("CreateCustomerProfile", New Object() {merchantAuthentication, profile, validationMode}, Me.CreateCustomerProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateCustomerProfileOperationCompleted(ByVal arg As Object)
            ' The outcome is dropped when no handler is attached to
            ' CreateCustomerProfileCompleted.
            If (Not (Me.CreateCustomerProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateCustomerProfileCompleted(Me, New CreateCustomerProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends credentials, the owning customerProfileId, a CustomerPaymentProfileType and a
        ''' validation mode, and returns a CreateCustomerPaymentProfileResponseType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/CreateCustomerPaymentProfile", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateCustomerPaymentProfile(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal paymentProfile As CustomerPaymentProfileType, ByVal validationMode As ValidationModeEnum) As CreateCustomerPaymentProfileResponseType
            ' Four entries. The Long customerProfileId sits between the credentials and the
            ' payment profile, matching the parameter order.
            Dim results() As Object = Me.Invoke("CreateCustomerPaymentProfile", New Object() {merchantAuthentication, customerProfileId, paymentProfile, validationMode})
            Return CType(results(0),CreateCustomerPaymentProfileResponseType)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub CreateCustomerPaymentProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal paymentProfile As CustomerPaymentProfileType, ByVal validationMode As ValidationModeEnum)
            Me.CreateCustomerPaymentProfileAsync(merchantAuthentication, customerProfileId, paymentProfile, validationMode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous CreateCustomerPaymentProfile, which takes the same four values plus a
        ''' userState.
        ''' </summary>
        Public Overloads Sub CreateCustomerPaymentProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal paymentProfile As CustomerPaymentProfileType, ByVal validationMode As ValidationModeEnum, ByVal userState As Object)
            If (Me.CreateCustomerPaymentProfileOperationCompleted Is Nothing) Then
                Me.CreateCustomerPaymentProfileOperationCompleted = AddressOf Me.OnCreateCustomerPaymentProfileOperationCompleted
            End If
            ' The array order must stay aligned with the blocking method, since both are
            ' serialized with its metadata.
            Me.InvokeAsync("CreateCustomerPaymentProfile", New Object() {merchantAuthentication, customerProfileId, paymentProfile, validationMode}, Me.CreateCustomerPaymentProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateCustomerPaymentProfileOperationCompleted(ByVal arg As Object)
            ' No event arguments are created when no handler is attached.
            If (Not (Me.CreateCustomerPaymentProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateCustomerPaymentProfileCompleted(Me, New CreateCustomerPaymentProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends credentials, a customerProfileId and a CustomerAddressType, and returns a
        ''' CreateCustomerShippingAddressResponseType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/CreateCustomerShippingAddress", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateCustomerShippingAddress(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal address As CustomerAddressType) As CreateCustomerShippingAddressResponseType
            ' Credentials, profile id, address: three entries in declaration order.
            Dim results() As Object = Me.Invoke("CreateCustomerShippingAddress", New Object() {merchantAuthentication, customerProfileId, address})
            Return CType(results(0),CreateCustomerShippingAddressResponseType)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub CreateCustomerShippingAddressAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal address As CustomerAddressType)
            Me.CreateCustomerShippingAddressAsync(merchantAuthentication, customerProfileId, address, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of CreateCustomerShippingAddress. The address object should stay
        ''' unchanged until CreateCustomerShippingAddressCompleted fires.
        ''' </summary>
        Public Overloads Sub CreateCustomerShippingAddressAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal address As CustomerAddressType, ByVal userState As Object)
            If (Me.CreateCustomerShippingAddressOperationCompleted Is Nothing) Then
                Me.CreateCustomerShippingAddressOperationCompleted = AddressOf Me.OnCreateCustomerShippingAddressOperationCompleted
            End If
            ' Reports through the lazily built CreateCustomerShippingAddress callback.
            Me.InvokeAsync("CreateCustomerShippingAddress", New Object() {merchantAuthentication, customerProfileId, address}, Me.CreateCustomerShippingAddressOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateCustomerShippingAddressOperationCompleted(ByVal arg As Object)
            ' Handler check before the completion object is unpacked.
            If (Not (Me.CreateCustomerShippingAddressCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateCustomerShippingAddressCompleted(Me, New CreateCustomerShippingAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends credentials and one customerProfileId, and returns a
        ''' GetCustomerProfileResponseType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/GetCustomerProfile", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomerProfile(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long) As GetCustomerProfileResponseType
            ' Two entries, credentials then the Long profile id.
            Dim results() As Object = Me.Invoke("GetCustomerProfile", New Object() {merchantAuthentication, customerProfileId})
            Return CType(results(0),GetCustomerProfileResponseType)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub GetCustomerProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long)
            Me.GetCustomerProfileAsync(merchantAuthentication, customerProfileId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous GetCustomerProfile. When several profiles are fetched at once, a distinct
        ''' userState for each lets the handler tell the replies apart.
        ''' </summary>
        Public Overloads Sub GetCustomerProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal userState As Object)
            If (Me.GetCustomerProfileOperationCompleted Is Nothing) Then
                Me.GetCustomerProfileOperationCompleted = AddressOf Me.OnGetCustomerProfileOperationCompleted
            End If
            ' Same two-element array as the blocking call.
            Me.InvokeAsync("GetCustomerProfile", New Object() {merchantAuthentication, customerProfileId}, Me.GetCustomerProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCustomerProfileOperationCompleted(ByVal arg As Object)
            ' Replies are discarded when GetCustomerProfileCompleted has no subscriber.
            If (Not (Me.GetCustomerProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCustomerProfileCompleted(Me, New GetCustomerProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends credentials plus two Long ids, the customer profile and then the payment profile,
        ''' and returns a GetCustomerPaymentProfileResponseType. Mixing up the two ids still
        ''' serializes, because both are Long, so the order must be checked by hand.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/GetCustomerPaymentProfile", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomerPaymentProfile(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerPaymentProfileId As Long) As GetCustomerPaymentProfileResponseType
            ' Three entries, with customerProfileId before customerPaymentProfileId.
            Dim results() As Object = Me.Invoke("GetCustomerPaymentProfile", New Object() {merchantAuthentication, customerProfileId, customerPaymentProfileId})
            Return CType(results(0),GetCustomerPaymentProfileResponseType)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub GetCustomerPaymentProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerPaymentProfileId As Long)
            Me.GetCustomerPaymentProfileAsync(merchantAuthentication, customerProfileId, customerPaymentProfileId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of GetCustomerPaymentProfile, taking the same two ids plus a userState.
        ''' </summary>
        Public Overloads Sub GetCustomerPaymentProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerPaymentProfileId As Long, ByVal userState As Object)
            If (Me.GetCustomerPaymentProfileOperationCompleted Is Nothing) Then
                Me.GetCustomerPaymentProfileOperationCompleted = AddressOf Me.OnGetCustomerPaymentProfileOperationCompleted
            End If
            ' The id order matches the blocking method.
            Me.InvokeAsync("GetCustomerPaymentProfile", New Object() {merchantAuthentication, customerProfileId, customerPaymentProfileId}, Me.GetCustomerPaymentProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCustomerPaymentProfileOperationCompleted(ByVal arg As Object)
            ' The event fires only while a handler is attached.
            If (Not (Me.GetCustomerPaymentProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCustomerPaymentProfileCompleted(Me, New GetCustomerPaymentProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends credentials, a customerProfileId and a customerAddressId, and returns a
        ''' GetCustomerShippingAddressResponseType. Both ids are Long, so swapping them is not
        ''' caught by the type check.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/GetCustomerShippingAddress", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomerShippingAddress(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerAddressId As Long) As GetCustomerShippingAddressResponseType
            ' Profile id first, address id second, as the parameters are declared.
            Dim results() As Object = Me.Invoke("GetCustomerShippingAddress", New Object() {merchantAuthentication, customerProfileId, customerAddressId})
            Return CType(results(0),GetCustomerShippingAddressResponseType)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub GetCustomerShippingAddressAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerAddressId As Long)
            Me.GetCustomerShippingAddressAsync(merchantAuthentication, customerProfileId, customerAddressId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous GetCustomerShippingAddress, which delivers the reply through
        ''' GetCustomerShippingAddressCompleted.
        ''' </summary>
        Public Overloads Sub GetCustomerShippingAddressAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerAddressId As Long, ByVal userState As Object)
            If (Me.GetCustomerShippingAddressOperationCompleted Is Nothing) Then
                Me.GetCustomerShippingAddressOperationCompleted = AddressOf Me.OnGetCustomerShippingAddressOperationCompleted
            End If
            ' Same three-element array as the blocking call.
            Me.InvokeAsync("GetCustomerShippingAddress", New Object() {merchantAuthentication, customerProfileId, customerAddressId}, Me.GetCustomerShippingAddressOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCustomerShippingAddressOperationCompleted(ByVal arg As Object)
            ' Handler check before unpacking.
            If (Not (Me.GetCustomerShippingAddressCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCustomerShippingAddressCompleted(Me, New GetCustomerShippingAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends credentials and a CustomerProfileExType, a separate type from the
        ''' CustomerProfileType used for creation, and returns an UpdateCustomerProfileResponseType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/UpdateCustomerProfile", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateCustomerProfile(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal profile As CustomerProfileExType) As UpdateCustomerProfileResponseType
            ' Two entries: credentials, then the extended profile object.
            Dim results() As Object = Me.Invoke("UpdateCustomerProfile", New Object() {merchantAuthentication, profile})
            Return CType(results(0),UpdateCustomerProfileResponseType)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub UpdateCustomerProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal profile As CustomerProfileExType)
            Me.UpdateCustomerProfileAsync(merchantAuthentication, profile, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of UpdateCustomerProfile. The profile object is serialized after this
        ''' method has returned.
        ''' </summary>
        Public Overloads Sub UpdateCustomerProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal profile As CustomerProfileExType, ByVal userState As Object)
            If (Me.UpdateCustomerProfileOperationCompleted Is Nothing) Then
                Me.UpdateCustomerProfileOperationCompleted = AddressOf Me.OnUpdateCustomerProfileOperationCompleted
            End If
            ' Reports through OnUpdateCustomerProfileOperationCompleted.
            Me.InvokeAsync("UpdateCustomerProfile", New Object() {merchantAuthentication, profile}, Me.UpdateCustomerProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateCustomerProfileOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the update result goes unobserved.
            If (Not (Me.UpdateCustomerProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateCustomerProfileCompleted(Me, New UpdateCustomerProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends credentials, a customerProfileId, a CustomerPaymentProfileExType and a validation
        ''' mode, and returns an UpdateCustomerPaymentProfileResponseType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/UpdateCustomerPaymentProfile", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateCustomerPaymentProfile(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal paymentProfile As CustomerPaymentProfileExType, ByVal validationMode As ValidationModeEnum) As UpdateCustomerPaymentProfileResponseType
            ' Four entries, in the same positions as in CreateCustomerPaymentProfile but with the
            ' extended payment profile type.
            Dim results() As Object = Me.Invoke("UpdateCustomerPaymentProfile", New Object() {merchantAuthentication, customerProfileId, paymentProfile, validationMode})
            Return CType(results(0),UpdateCustomerPaymentProfileResponseType)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub UpdateCustomerPaymentProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal paymentProfile As CustomerPaymentProfileExType, ByVal validationMode As ValidationModeEnum)
            Me.UpdateCustomerPaymentProfileAsync(merchantAuthentication, customerProfileId, paymentProfile, validationMode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous UpdateCustomerPaymentProfile, taking four values plus a userState.
        ''' </summary>
        Public Overloads Sub UpdateCustomerPaymentProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal paymentProfile As CustomerPaymentProfileExType, ByVal validationMode As ValidationModeEnum, ByVal userState As Object)
            If (Me.UpdateCustomerPaymentProfileOperationCompleted Is Nothing) Then
                Me.UpdateCustomerPaymentProfileOperationCompleted = AddressOf Me.OnUpdateCustomerPaymentProfileOperationCompleted
            End If
            ' The array order must match the blocking method's parameters.
            Me.InvokeAsync("UpdateCustomerPaymentProfile", New Object() {merchantAuthentication, customerProfileId, paymentProfile, validationMode}, Me.UpdateCustomerPaymentProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateCustomerPaymentProfileOperationCompleted(ByVal arg As Object)
            ' Handler check before unpacking.
            If (Not (Me.UpdateCustomerPaymentProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateCustomerPaymentProfileCompleted(Me, New UpdateCustomerPaymentProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends credentials, a customerProfileId and a CustomerAddressExType, and returns an
        ''' UpdateCustomerShippingAddressResponseType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/UpdateCustomerShippingAddress", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateCustomerShippingAddress(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal address As CustomerAddressExType) As UpdateCustomerShippingAddressResponseType
            ' Three entries, in declaration order.
            Dim results() As Object = Me.Invoke("UpdateCustomerShippingAddress", New Object() {merchantAuthentication, customerProfileId, address})
            Return CType(results(0),UpdateCustomerShippingAddressResponseType)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub UpdateCustomerShippingAddressAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal address As CustomerAddressExType)
            Me.UpdateCustomerShippingAddressAsync(merchantAuthentication, customerProfileId, address, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of UpdateCustomerShippingAddress. It reports through
        ''' UpdateCustomerShippingAddressCompleted.
        ''' </summary>
        Public Overloads Sub UpdateCustomerShippingAddressAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal address As CustomerAddressExType, ByVal userState As Object)
            If (Me.UpdateCustomerShippingAddressOperationCompleted Is Nothing) Then
                Me.UpdateCustomerShippingAddressOperationCompleted = AddressOf Me.OnUpdateCustomerShippingAddressOperationCompleted
            End If
            ' Same array as the blocking call, sent through the lazily built callback.
            Me.InvokeAsync("UpdateCustomerShippingAddress", New Object() {merchantAuthentication, customerProfileId, address}, Me.UpdateCustomerShippingAddressOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateCustomerShippingAddressOperationCompleted(ByVal arg As Object)
            ' The outcome is dropped when nothing is subscribed.
            If (Not (Me.UpdateCustomerShippingAddressCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateCustomerShippingAddressCompleted(Me, New UpdateCustomerShippingAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends credentials and a customerProfileId, and returns a
        ''' DeleteCustomerProfileResponseType. The request shape is the same as GetCustomerProfile,
        ''' so only the operation name differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/DeleteCustomerProfile", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteCustomerProfile(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long) As DeleteCustomerProfileResponseType
            ' Two entries. A mistyped operation string here would send a different SOAP action.
            Dim results() As Object = Me.Invoke("DeleteCustomerProfile", New Object() {merchantAuthentication, customerProfileId})
            Return CType(results(0),DeleteCustomerProfileResponseType)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub DeleteCustomerProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long)
            Me.DeleteCustomerProfileAsync(merchantAuthentication, customerProfileId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous DeleteCustomerProfile. Cancelling it with CancelAsync stops only this
        ''' client's wait for the reply.
        ''' </summary>
        Public Overloads Sub DeleteCustomerProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal userState As Object)
            If (Me.DeleteCustomerProfileOperationCompleted Is Nothing) Then
                Me.DeleteCustomerProfileOperationCompleted = AddressOf Me.OnDeleteCustomerProfileOperationCompleted
            End If
            ' Reports through OnDeleteCustomerProfileOperationCompleted.
            Me.InvokeAsync("DeleteCustomerProfile", New Object() {merchantAuthentication, customerProfileId}, Me.DeleteCustomerProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteCustomerProfileOperationCompleted(ByVal arg As Object)
            ' Handler check before unpacking.
            If (Not (Me.DeleteCustomerProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteCustomerProfileCompleted(Me, New DeleteCustomerProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends credentials, a customerProfileId and a customerPaymentProfileId, and returns a
        ''' DeleteCustomerPaymentProfileResponseType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/DeleteCustomerPaymentProfile", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteCustomerPaymentProfile(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerPaymentProfileId As Long) As DeleteCustomerPaymentProfileResponseType
            ' Profile id before payment profile id, both Long.
            Dim results() As Object = Me.Invoke("DeleteCustomerPaymentProfile", New Object() {merchantAuthentication, customerProfileId, customerPaymentProfileId})
            Return CType(results(0),DeleteCustomerPaymentProfileResponseType)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub DeleteCustomerPaymentProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerPaymentProfileId As Long)
            Me.DeleteCustomerPaymentProfileAsync(merchantAuthentication, customerProfileId, customerPaymentProfileId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of DeleteCustomerPaymentProfile, delivering its reply through
        ''' DeleteCustomerPaymentProfileCompleted.
        ''' </summary>
        Public Overloads Sub DeleteCustomerPaymentProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerPaymentProfileId As Long, ByVal userState As Object)
            If (Me.DeleteCustomerPaymentProfileOperationCompleted Is Nothing) Then
                Me.DeleteCustomerPaymentProfileOperationCompleted = AddressOf Me.OnDeleteCustomerPaymentProfileOperationCompleted
            End If
            ' The id order matches the blocking method.
            Me.InvokeAsync("DeleteCustomerPaymentProfile", New Object() {merchantAuthentication, customerProfileId, customerPaymentProfileId}, Me.DeleteCustomerPaymentProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteCustomerPaymentProfileOperationCompleted(ByVal arg As Object)
            ' The event is raised only for attached handlers.
            If (Not (Me.DeleteCustomerPaymentProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteCustomerPaymentProfileCompleted(Me, New DeleteCustomerPaymentProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends credentials, a customerProfileId and a customerAddressId, and returns a
        ''' DeleteCustomerShippingAddressResponseType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/DeleteCustomerShippingAddress", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteCustomerShippingAddress(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerAddressId As Long) As DeleteCustomerShippingAddressResponseType
            ' Three entries, in declaration order.
            Dim results() As Object = Me.Invoke("DeleteCustomerShippingAddress", New Object() {merchantAuthentication, customerProfileId, customerAddressId})
            Return CType(results(0),DeleteCustomerShippingAddressResponseType)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub DeleteCustomerShippingAddressAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerAddressId As Long)
            Me.DeleteCustomerShippingAddressAsync(merchantAuthentication, customerProfileId, customerAddressId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous DeleteCustomerShippingAddress, taking the same ids plus a userState.
        ''' </summary>
        Public Overloads Sub DeleteCustomerShippingAddressAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerAddressId As Long, ByVal userState As Object)
            If (Me.DeleteCustomerShippingAddressOperationCompleted Is Nothing) Then
                Me.DeleteCustomerShippingAddressOperationCompleted = AddressOf Me.OnDeleteCustomerShippingAddressOperationCompleted
            End If
            ' Same array as the blocking call.
            Me.InvokeAsync("DeleteCustomerShippingAddress", New Object() {merchantAuthentication, customerProfileId, customerAddressId}, Me.DeleteCustomerShippingAddressOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteCustomerShippingAddressOperationCompleted(ByVal arg As Object)
            ' Handler check before unpacking.
            If (Not (Me.DeleteCustomerShippingAddressCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteCustomerShippingAddressCompleted(Me, New DeleteCustomerShippingAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends credentials, a ProfileTransactionType and an extraOptions string, and returns a
        ''' CreateCustomerProfileTransactionResponseType. extraOptions is passed through as given,
        ''' without any checks on the client side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/CreateCustomerProfileTransaction", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateCustomerProfileTransaction(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal transaction As ProfileTransactionType, ByVal extraOptions As String) As CreateCustomerProfileTransactionResponseType
            ' Three entries: credentials, transaction object, options string.
            Dim results() As Object = Me.Invoke("CreateCustomerProfileTransaction", New Object() {merchantAuthentication, transaction, extraOptions})
            Return CType(results(0),CreateCustomerProfileTransactionResponseType)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub CreateCustomerProfileTransactionAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal transaction As ProfileTransactionType, ByVal extraOptions As String)
            Me.CreateCustomerProfileTransactionAsync(merchantAuthentication, transaction, extraOptions, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of CreateCustomerProfileTransaction. The transaction object is
        ''' serialized after this method has returned, so it should not be changed before
        ''' completion.
        ''' </summary>
        Public Overloads Sub CreateCustomerProfileTransactionAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal transaction As ProfileTransactionType, ByVal extraOptions As String, ByVal userState As Object)
            If (Me.CreateCustomerProfileTransactionOperationCompleted Is Nothing) Then
                Me.CreateCustomerProfileTransactionOperationCompleted = AddressOf Me.OnCreateCustomerProfileTransactionOperationCompleted
            End If
            ' Reports through OnCreateCustomerProfileTransactionOperationCompleted.
            Me.InvokeAsync("CreateCustomerProfileTransaction", New Object() {merchantAuthentication, transaction, extraOptions}, Me.CreateCustomerProfileTransactionOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateCustomerProfileTransactionOperationCompleted(ByVal arg As Object)
            ' With no subscriber attached, the transaction reply is not delivered anywhere.
            If (Not (Me.CreateCustomerProfileTransactionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateCustomerProfileTransactionCompleted(Me, New CreateCustomerProfileTransactionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The widest request in the class. It sends credentials, three Long ids (profile, payment
        ''' profile, shipping address), a cardCode string and a validation mode, and returns a
        ''' ValidateCustomerPaymentProfileResponseType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/ValidateCustomerPaymentProfile", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ValidateCustomerPaymentProfile(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerPaymentProfileId As Long, ByVal customerShippingAddressId As Long, ByVal cardCode As String, ByVal validationMode As ValidationModeEnum) As ValidateCustomerPaymentProfileResponseType
            ' Six entries. The three Long ids are distinguished only by their position, so they
            ' must stay in the order profile, payment profile, shipping address.
            Dim results() As Object = Me.Invoke("ValidateCustomerPaymentProfile", New Object() {merchantAuthentication, customerProfileId, customerPaymentProfileId, customerShippingAddressId, cardCode, validationMode})
            Return CType(results(0),ValidateCustomerPaymentProfileResponseType)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub ValidateCustomerPaymentProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerPaymentProfileId As Long, ByVal customerShippingAddressId As Long, ByVal cardCode As String, ByVal validationMode As ValidationModeEnum)
            Me.ValidateCustomerPaymentProfileAsync(merchantAuthentication, customerProfileId, customerPaymentProfileId, customerShippingAddressId, cardCode, validationMode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous ValidateCustomerPaymentProfile, taking the six values plus a userState.
        ''' </summary>
        Public Overloads Sub ValidateCustomerPaymentProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerPaymentProfileId As Long, ByVal customerShippingAddressId As Long, ByVal cardCode As String, ByVal validationMode As ValidationModeEnum, ByVal userState As Object)
            If (Me.ValidateCustomerPaymentProfileOperationCompleted Is Nothing) Then
                Me.ValidateCustomerPaymentProfileOperationCompleted = AddressOf Me.OnValidateCustomerPaymentProfileOperationCompleted
            End If
            ' Same six-element array as the blocking call, in the same order.
            Me.InvokeAsync("ValidateCustomerPaymentProfile", New Object() {merchantAuthentication, customerProfileId, customerPaymentProfileId, customerShippingAddressId, cardCode, validationMode}, Me.ValidateCustomerPaymentProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnValidateCustomerPaymentProfileOperationCompleted(ByVal arg As Object)
            ' Handler check before unpacking.
            If (Not (Me.ValidateCustomerPaymentProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ValidateCustomerPaymentProfileCompleted(Me, New ValidateCustomerPaymentProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends only credentials, as AuthenticateTest does, and returns a
        ''' GetCustomerProfileIdsResponseType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/GetCustomerProfileIds", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomerProfileIds(ByVal merchantAuthentication As MerchantAuthenticationType) As GetCustomerProfileIdsResponseType
            ' One entry: the credentials object.
            Dim results() As Object = Me.Invoke("GetCustomerProfileIds", New Object() {merchantAuthentication})
            Return CType(results(0),GetCustomerProfileIdsResponseType)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub GetCustomerProfileIdsAsync(ByVal merchantAuthentication As MerchantAuthenticationType)
            Me.GetCustomerProfileIdsAsync(merchantAuthentication, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of GetCustomerProfileIds, delivering the reply through
        ''' GetCustomerProfileIdsCompleted.
        ''' </summary>
        Public Overloads Sub GetCustomerProfileIdsAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal userState As Object)
            If (Me.GetCustomerProfileIdsOperationCompleted Is Nothing) Then
                Me.GetCustomerProfileIdsOperationCompleted = AddressOf Me.OnGetCustomerProfileIdsOperationCompleted
            End If
            ' Reports through OnGetCustomerProfileIdsOperationCompleted.
            Me.InvokeAsync("GetCustomerProfileIds", New Object() {merchantAuthentication}, Me.GetCustomerProfileIdsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCustomerProfileIdsOperationCompleted(ByVal arg As Object)
            ' The reply is dropped when nothing is subscribed.
            If (Not (Me.GetCustomerProfileIdsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCustomerProfileIdsCompleted(Me, New GetCustomerProfileIdsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends credentials, a customerProfileId and an array of SettingType, and returns a
        ''' GetHostedProfilePageResponseType. The attribute writes each array item as an element
        ''' named setting inside the parameter's wrapper element. The async overloads lack the
        ''' attribute but still follow it, because InvokeAsync serializes with this method's
        ''' metadata.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/GetHostedProfilePage", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHostedProfilePage(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, <System.Xml.Serialization.XmlArrayItemAttribute("setting", IsNullable:=false)> ByVal hostedProfileSettings() As SettingType) As GetHostedProfilePageResponseType
            ' The whole array is one entry in the Object array. It is not spread out item by item.
            Dim results() As Object = Me.Invoke("GetHostedProfilePage", New Object() {merchantAuthentication, customerProfileId, hostedProfileSettings})
            Return CType(results(0),GetHostedProfilePageResponseType)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub GetHostedProfilePageAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal hostedProfileSettings() As SettingType)
            Me.GetHostedProfilePageAsync(merchantAuthentication, customerProfileId, hostedProfileSettings, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous GetHostedProfilePage. The settings array should not be modified until
        ''' GetHostedProfilePageCompleted fires.
        ''' </summary>
        Public Overloads Sub GetHostedProfilePageAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal hostedProfileSettings() As SettingType, ByVal userState As Object)
            If (Me.GetHostedProfilePageOperationCompleted Is Nothing) Then
                Me.GetHostedProfilePageOperationCompleted = AddressOf Me.OnGetHostedProfilePageOperationCompleted
            End If
            ' Same three-element array as the blocking call.
            Me.InvokeAsync("GetHostedProfilePage", New Object() {merchantAuthentication, customerProfileId, hostedProfileSettings}, Me.GetHostedProfilePageOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetHostedProfilePageOperationCompleted(ByVal arg As Object)
            ' Handler check before unpacking.
            If (Not (Me.GetHostedProfilePageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetHostedProfilePageCompleted(Me, New GetHostedProfilePageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends credentials, a Long splitTenderId and a SplitTenderStatusEnum, and returns an
        ''' UpdateSplitTenderGroupResponseType. The status is written as its XML enum name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/UpdateSplitTenderGroup", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateSplitTenderGroup(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal splitTenderId As Long, ByVal splitTenderStatus As SplitTenderStatusEnum) As UpdateSplitTenderGroupResponseType
            ' Three entries, in declaration order.
            Dim results() As Object = Me.Invoke("UpdateSplitTenderGroup", New Object() {merchantAuthentication, splitTenderId, splitTenderStatus})
            Return CType(results(0),UpdateSplitTenderGroupResponseType)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub UpdateSplitTenderGroupAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal splitTenderId As Long, ByVal splitTenderStatus As SplitTenderStatusEnum)
            Me.UpdateSplitTenderGroupAsync(merchantAuthentication, splitTenderId, splitTenderStatus, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of UpdateSplitTenderGroup, delivering its reply through
        ''' UpdateSplitTenderGroupCompleted.
        ''' </summary>
        Public Overloads Sub UpdateSplitTenderGroupAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal splitTenderId As Long, ByVal splitTenderStatus As SplitTenderStatusEnum, ByVal userState As Object)
            If (Me.UpdateSplitTenderGroupOperationCompleted Is Nothing) Then
                Me.UpdateSplitTenderGroupOperationCompleted = AddressOf Me.OnUpdateSplitTenderGroupOperationCompleted
            End If
            ' Reports through OnUpdateSplitTenderGroupOperationCompleted.
            Me.InvokeAsync("UpdateSplitTenderGroup", New Object() {merchantAuthentication, splitTenderId, splitTenderStatus}, Me.UpdateSplitTenderGroupOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateSplitTenderGroupOperationCompleted(ByVal arg As Object)
            ' The event fires only for attached handlers.
            If (Not (Me.UpdateSplitTenderGroupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateSplitTenderGroupCompleted(Me, New UpdateSplitTenderGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends credentials and a transId, and returns a GetTransactionDetailsResponseType. Unlike
        ''' the profile ids elsewhere, the transaction id is a String, so its value is sent without
        ''' numeric conversion.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/GetTransactionDetails", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionDetails(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal transId As String) As GetTransactionDetailsResponseType
            ' Two entries: credentials, then the transaction id string.
            Dim results() As Object = Me.Invoke("GetTransactionDetails", New Object() {merchantAuthentication, transId})
            Return CType(results(0),GetTransactionDetailsResponseType)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub GetTransactionDetailsAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal transId As String)
            Me.GetTransactionDetailsAsync(merchantAuthentication, transId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous GetTransactionDetails, taking a transId plus a userState.
        ''' </summary>
        Public Overloads Sub GetTransactionDetailsAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal transId As String, ByVal userState As Object)
            If (Me.GetTransactionDetailsOperationCompleted Is Nothing) Then
                Me.GetTransactionDetailsOperationCompleted = AddressOf Me.OnGetTransactionDetailsOperationCompleted
            End If
            ' Same array as the blocking call.
            Me.InvokeAsync("GetTransactionDetails", New Object() {merchantAuthentication, transId}, Me.GetTransactionDetailsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionDetailsOperationCompleted(ByVal arg As Object)
            ' Handler check before unpacking.
            If (Not (Me.GetTransactionDetailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionDetailsCompleted(Me, New GetTransactionDetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends credentials and a GetSettledBatchListRequestType, and returns a
        ''' GetSettledBatchListResponseType. The filter values live inside the request object, not
        ''' in separate parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/GetSettledBatchList", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSettledBatchList(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal request As GetSettledBatchListRequestType) As GetSettledBatchListResponseType
            ' Two entries: credentials and the request object.
            Dim results() As Object = Me.Invoke("GetSettledBatchList", New Object() {merchantAuthentication, request})
            Return CType(results(0),GetSettledBatchListResponseType)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub GetSettledBatchListAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal request As GetSettledBatchListRequestType)
            Me.GetSettledBatchListAsync(merchantAuthentication, request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of GetSettledBatchList, delivering its reply through
        ''' GetSettledBatchListCompleted.
        ''' </summary>
        Public Overloads Sub GetSettledBatchListAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal request As GetSettledBatchListRequestType, ByVal userState As Object)
            If (Me.GetSettledBatchListOperationCompleted Is Nothing) Then
                Me.GetSettledBatchListOperationCompleted = AddressOf Me.OnGetSettledBatchListOperationCompleted
            End If
            ' Reports through OnGetSettledBatchListOperationCompleted.
            Me.InvokeAsync("GetSettledBatchList", New Object() {merchantAuthentication, request}, Me.GetSettledBatchListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSettledBatchListOperationCompleted(ByVal arg As Object)
            ' The reply is dropped when nothing is subscribed.
            If (Not (Me.GetSettledBatchListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSettledBatchListCompleted(Me, New GetSettledBatchListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends credentials and a GetBatchStatisticsRequestType, and returns a
        ''' GetBatchStatisticsResponseType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/GetBatchStatistics", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBatchStatistics(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal request As GetBatchStatisticsRequestType) As GetBatchStatisticsResponseType
            ' Two entries, credentials then the request object.
            Dim results() As Object = Me.Invoke("GetBatchStatistics", New Object() {merchantAuthentication, request})
            Return CType(results(0),GetBatchStatisticsResponseType)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub GetBatchStatisticsAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal request As GetBatchStatisticsRequestType)
            Me.GetBatchStatisticsAsync(merchantAuthentication, request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous GetBatchStatistics, delivering its reply through
        ''' GetBatchStatisticsCompleted.
        ''' </summary>
        Public Overloads Sub GetBatchStatisticsAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal request As GetBatchStatisticsRequestType, ByVal userState As Object)
            If (Me.GetBatchStatisticsOperationCompleted Is Nothing) Then
                Me.GetBatchStatisticsOperationCompleted = AddressOf Me.OnGetBatchStatisticsOperationCompleted
            End If
            ' Same array as the blocking call.
            Me.InvokeAsync("GetBatchStatistics", New Object() {merchantAuthentication, request}, Me.GetBatchStatisticsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBatchStatisticsOperationCompleted(ByVal arg As Object)
            ' Handler check before unpacking.
            If (Not (Me.GetBatchStatisticsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBatchStatisticsCompleted(Me, New GetBatchStatisticsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends credentials and a GetTransactionListRequestType, and returns a
        ''' GetTransactionListResponseType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/GetTransactionList", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionList(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal request As GetTransactionListRequestType) As GetTransactionListResponseType
            ' Two entries, credentials then the request object.
            Dim results() As Object = Me.Invoke("GetTransactionList", New Object() {merchantAuthentication, request})
            Return CType(results(0),GetTransactionListResponseType)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub GetTransactionListAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal request As GetTransactionListRequestType)
            Me.GetTransactionListAsync(merchantAuthentication, request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Background form of GetTransactionList. The request object should stay unchanged until
        ''' GetTransactionListCompleted fires.
        ''' </summary>
        Public Overloads Sub GetTransactionListAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal request As GetTransactionListRequestType, ByVal userState As Object)
            If (Me.GetTransactionListOperationCompleted Is Nothing) Then
                Me.GetTransactionListOperationCompleted = AddressOf Me.OnGetTransactionListOperationCompleted
            End If
            ' Reports through OnGetTransactionListOperationCompleted.
            Me.InvokeAsync("GetTransactionList", New Object() {merchantAuthentication, request}, Me.GetTransactionListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTransactionListOperationCompleted(ByVal arg As Object)
            ' The event is raised only while a handler is attached.
            If (Not (Me.GetTransactionListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTransactionListCompleted(Me, New GetTransactionListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends credentials and a GetUnsettledTransactionListRequestType, and returns a
        ''' GetUnsettledTransactionListResponseType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/GetUnsettledTransactionList", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUnsettledTransactionList(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal request As GetUnsettledTransactionListRequestType) As GetUnsettledTransactionListResponseType
            ' Two entries, credentials then the request object.
            Dim results() As Object = Me.Invoke("GetUnsettledTransactionList", New Object() {merchantAuthentication, request})
            Return CType(results(0),GetUnsettledTransactionListResponseType)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub GetUnsettledTransactionListAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal request As GetUnsettledTransactionListRequestType)
            Me.GetUnsettledTransactionListAsync(merchantAuthentication, request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous GetUnsettledTransactionList, delivering its reply through
        ''' GetUnsettledTransactionListCompleted.
        ''' </summary>
        Public Overloads Sub GetUnsettledTransactionListAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal request As GetUnsettledTransactionListRequestType, ByVal userState As Object)
            If (Me.GetUnsettledTransactionListOperationCompleted Is Nothing) Then
                Me.GetUnsettledTransactionListOperationCompleted = AddressOf Me.OnGetUnsettledTransactionListOperationCompleted
            End If
            ' Same array as the blocking call.
            Me.InvokeAsync("GetUnsettledTransactionList", New Object() {merchantAuthentication, request}, Me.GetUnsettledTransactionListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUnsettledTransactionListOperationCompleted(ByVal arg As Object)
            ' Handler check before unpacking.
            If (Not (Me.GetUnsettledTransactionListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUnsettledTransactionListCompleted(Me, New GetUnsettledTransactionListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Makes the base class's protected CancelAsync public by shadowing it and forwarding the
        ''' call. It targets the pending call that was started with the same userState object, and
        ''' that call's Completed event then reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing URL counts as not local, so the constructor's first Url assignment can
            ' test a base URL that is still unset without failing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' System.Uri accepts only an absolute URI here. A relative or malformed string throws
            ' UriFormatException, which propagates out of this method and out of whichever caller
            ' used it.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' When the URL names no port, Uri.Port gives the scheme's default. A plain http
            ' address on localhost therefore yields 80 and fails this test.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Any other host, or localhost on a port below 1024, counts as remote.
            Return false
        End Function
    End Class
    
End Namespace
