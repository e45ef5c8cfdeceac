' Exposes a SOAP-over-HTTP client for a remote service's subscription, customer-profile,
' payment-profile and shipping-address operations, each callable in three styles. A blocking
' method packs its arguments into an object array in parameter order, passes the array with the
' operation name to the inherited Invoke, and casts the single returned element to the typed
' response. A Begin/End pair does the same across an IAsyncResult. An Async overload starts
' InvokeAsync, and a private relay later raises the matching Completed event. The constructor
' reads the endpoint URL from application settings, and the Url and UseDefaultCredentials
' properties share one flag, so credentials turned on for a local endpoint are dropped when the
' URL moves elsewhere.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ws_AuthorizeNetServiceAPI
    
    ''' <summary>
    ''' XmlInclude lists these types so the XML serializer recognises them when one appears where a
    ''' more general declared type is expected; without the entry, serializing such an instance
    ''' fails. WebServiceBinding names the binding and namespace that every SoapDocumentMethod below
    ''' refers to. DebuggerStepThrough makes the debugger step over this class's code, and
    ''' DesignerCategory("code") opens the file in the code view rather than a designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="https://api.authorize.net/soap/v1/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ProfileTransAmountType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(DriversLicenseBaseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BankAccountBaseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CreditCardSimpleType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerPaymentProfileBaseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CustomerProfileBaseType))>  _
    Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Cached completion delegate for IsAliveAsync. It stays Nothing until the first
        ''' asynchronous IsAlive call, and every later call on this instance reuses it.
        ''' </summary>
        Private IsAliveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for AuthenticateTestAsync, created lazily on the first such call and
        ''' then kept for the life of the instance.
        ''' </summary>
        Private AuthenticateTestOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the relay delegate for ARBCreateSubscriptionAsync once it has been built, so
        ''' repeated calls pass the same delegate to InvokeAsync.
        ''' </summary>
        Private ARBCreateSubscriptionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazily filled relay delegate that routes ARBUpdateSubscription completions to
        ''' OnARBUpdateSubscriptionOperationCompleted.
        ''' </summary>
        Private ARBUpdateSubscriptionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Relay delegate for ARBCancelSubscriptionAsync; it is Nothing until first needed.
        ''' </summary>
        Private ARBCancelSubscriptionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached delegate pointing at OnCreateCustomerProfileOperationCompleted, built on the
        ''' first CreateCustomerProfileAsync call.
        ''' </summary>
        Private CreateCustomerProfileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached delegate for CreateCustomerPaymentProfile completions, set on first asynchronous
        ''' use.
        ''' </summary>
        Private CreateCustomerPaymentProfileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Relay delegate for CreateCustomerShippingAddressAsync, created once and reused.
        ''' </summary>
        Private CreateCustomerShippingAddressOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazily created completion delegate for GetCustomerProfileAsync.
        ''' </summary>
        Private GetCustomerProfileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazily created completion delegate for GetCustomerPaymentProfileAsync.
        ''' </summary>
        Private GetCustomerPaymentProfileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the relay delegate for GetCustomerShippingAddress completions after the first
        ''' asynchronous call.
        ''' </summary>
        Private GetCustomerShippingAddressOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached delegate forwarding UpdateCustomerProfile completions to its typed event.
        ''' </summary>
        Private UpdateCustomerProfileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached delegate forwarding UpdateCustomerPaymentProfile completions to its typed event.
        ''' </summary>
        Private UpdateCustomerPaymentProfileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Relay delegate for UpdateCustomerShippingAddressAsync, built on demand.
        ''' </summary>
        Private UpdateCustomerShippingAddressOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Relay delegate for DeleteCustomerProfileAsync, built on demand and kept.
        ''' </summary>
        Private DeleteCustomerProfileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for DeleteCustomerPaymentProfileAsync, assigned the first time that
        ''' method runs.
        ''' </summary>
        Private DeleteCustomerPaymentProfileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for DeleteCustomerShippingAddressAsync, assigned the first time that
        ''' method runs.
        ''' </summary>
        Private DeleteCustomerShippingAddressOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached relay for CreateCustomerProfileTransactionAsync completions.
        ''' </summary>
        Private CreateCustomerProfileTransactionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached relay for ValidateCustomerPaymentProfileAsync completions.
        ''' </summary>
        Private ValidateCustomerPaymentProfileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached relay for GetCustomerProfileIdsAsync completions.
        ''' </summary>
        Private GetCustomerProfileIdsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' While False, the Url setter may switch UseDefaultCredentials off again. The
        ''' constructor's local-URL branch is the only place that leaves it False. The constructor's
        ''' other branch, or any assignment through the UseDefaultCredentials property, sets it
        ''' True, and nothing in this class ever sets it back to False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Assigns through the Shadows Url setter, not the base property, so the credential
            ' check below sees the stored value. The URL is taken as given from the
            ' QuadaTix_net_authorize_api_Service member of
            ' BelreNo.WC_ApplicationManager.ApplicationInstance, with no validation here.
            Me.Url = BelreNo.WC_ApplicationManager.ApplicationInstance.QuadaTix_net_authorize_api_Service
            ' Parses the URL just stored. A non-empty value that is not an absolute URI makes New
            ' Uri throw, and construction fails. Example: localhost on port 5000 counts as local
            ' because 5000 >= 1024, while localhost on the default HTTP port 80 does not.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Goes through the Shadows setter, which sets useDefaultCredentialsSetExplicitly
                ' to True as a side effect.
                Me.UseDefaultCredentials = true
                ' Must follow the assignment above, because that setter has just set the flag to
                ' True. Resetting it marks the credentials as implied by the local URL, so a later
                ' move to a non-local URL through Url clears them.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local starting URL, credentials are left at the base default and the
                ' flag is set. From then on the Url setter never clears UseDefaultCredentials on
                ' this instance, whatever URLs follow.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Hides the base Url so that assignments made through a Service-typed reference run the
        ''' credential check. Because Shadows does not override, code that holds the object as
        ''' SoapHttpClientProtocol or another base type writes the base property directly and skips
        ''' the check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current URL is local, the credentials were
                ' implied rather than set by the caller, and the new URL is not local. Example:
                ' moving from localhost:8080 to a remote host on port 443 clears credentials,
                ' while moving from localhost:8080 to localhost:9090 keeps them. AndAlso
                ' short-circuits, so the new value is parsed only when the first two conditions
                ' hold.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly, so the flag stays False. A later return
                    ' to a local URL does not turn credentials back on, because this setter only
                    ' ever clears them.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored only after the check, because the check must compare against the previous
                ' URL still held in MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Hides the base property so that any assignment, whether True or False, records that the
        ''' caller made the choice. The same Shadows caveat as Url applies to callers using a
        ''' base-typed reference.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Set even when value is False. A caller who explicitly turns credentials off or
                ' on is therefore never overridden by a later Url change.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event IsAliveCompleted As IsAliveCompletedEventHandler
        
        '''<remarks/>
        Public Event AuthenticateTestCompleted As AuthenticateTestCompletedEventHandler
        
        '''<remarks/>
        Public Event ARBCreateSubscriptionCompleted As ARBCreateSubscriptionCompletedEventHandler
        
        '''<remarks/>
        Public Event ARBUpdateSubscriptionCompleted As ARBUpdateSubscriptionCompletedEventHandler
        
        '''<remarks/>
        Public Event ARBCancelSubscriptionCompleted As ARBCancelSubscriptionCompletedEventHandler
        
        '''<remarks/>
        Public Event CreateCustomerProfileCompleted As CreateCustomerProfileCompletedEventHandler
        
        '''<remarks/>
        Public Event CreateCustomerPaymentProfileCompleted As CreateCustomerPaymentProfileCompletedEventHandler
        
        '''<remarks/>
        Public Event CreateCustomerShippingAddressCompleted As CreateCustomerShippingAddressCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCustomerProfileCompleted As GetCustomerProfileCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCustomerPaymentProfileCompleted As GetCustomerPaymentProfileCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCustomerShippingAddressCompleted As GetCustomerShippingAddressCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateCustomerProfileCompleted As UpdateCustomerProfileCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateCustomerPaymentProfileCompleted As UpdateCustomerPaymentProfileCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateCustomerShippingAddressCompleted As UpdateCustomerShippingAddressCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteCustomerProfileCompleted As DeleteCustomerProfileCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteCustomerPaymentProfileCompleted As DeleteCustomerPaymentProfileCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteCustomerShippingAddressCompleted As DeleteCustomerShippingAddressCompletedEventHandler
        
        '''<remarks/>
        Public Event CreateCustomerProfileTransactionCompleted As CreateCustomerProfileTransactionCompletedEventHandler
        
        '''<remarks/>
        Public Event ValidateCustomerPaymentProfileCompleted As ValidateCustomerPaymentProfileCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCustomerProfileIdsCompleted As GetCustomerProfileIdsCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/IsAlive", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsAlive() As ANetApiResponseType
            ' New Object(-1) {} is a zero-length array, because an upper bound of -1 gives zero
            ' elements, and the operation takes no arguments. The string must equal this method's
            ' own name, because Invoke looks up the method by that name on this class to read its
            ' SoapDocumentMethod settings. A SOAP fault returned by the server surfaces as a
            ' SoapException thrown from Invoke.
            Dim results() As Object = Me.Invoke("IsAlive", New Object(-1) {})
            ' Invoke returns the response values as an array whose first element is the return
            ' value. CType yields Nothing if that element is Nothing and throws
            ' InvalidCastException if it holds a different type.
            Return CType(results(0),ANetApiResponseType)
        End Function
        
        '''<remarks/>
        Public Function BeginIsAlive(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The callback runs when it finishes, and
            ' asyncState comes back through the returned IAsyncResult.
            Return Me.BeginInvoke("IsAlive", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIsAlive(ByVal asyncResult As System.IAsyncResult) As ANetApiResponseType
            ' Blocks until the request started by BeginIsAlive has finished, and rethrows any
            ' transport error or SOAP fault that occurred during it. It expects the IAsyncResult
            ' that BeginIsAlive returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ANetApiResponseType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IsAliveAsync()
            ' Overload without user state. The IsAliveCompleted event then reports Nothing as
            ' UserState, so a handler cannot tell such calls apart by state.
            Me.IsAliveAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IsAliveAsync(ByVal userState As Object)
            ' The relay delegate is built only once per instance, on first use, and kept in
            ' IsAliveOperationCompleted, so later calls do not allocate a new one.
            If (Me.IsAliveOperationCompleted Is Nothing) Then
                Me.IsAliveOperationCompleted = AddressOf Me.OnIsAliveOperationCompleted
            End If
            ' InvokeAsync returns at once. When the response arrives, the base class calls the
            ' delegate with an InvokeCompletedEventArgs, posted through the synchronization
            ' context captured at this call, so a caller on a UI thread receives the event on that
            ' thread.
            Me.InvokeAsync("IsAlive", New Object(-1) {}, Me.IsAliveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's untyped completion argument into the typed IsAliveCompleted
        ''' event.
        ''' </summary>
        Private Sub OnIsAliveOperationCompleted(ByVal arg As Object)
            ' IsAliveCompletedEvent is the backing field Visual Basic creates for the
            ' IsAliveCompleted event. With no subscriber it is Nothing, and the outcome, errors
            ' included, is discarded without notice.
            If (Not (Me.IsAliveCompletedEvent) Is Nothing) Then
                ' arg is the InvokeCompletedEventArgs that the base class hands to InvokeAsync
                ' completion callbacks, so the cast matches calls started through IsAliveAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed unchanged to the typed
                ' arguments. A failed or cancelled call still raises the event, with Error or
                ' Cancelled set in place of a usable result.
                RaiseEvent IsAliveCompleted(Me, New IsAliveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/AuthenticateTest", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AuthenticateTest(ByVal merchantAuthentication As MerchantAuthenticationType) As ANetApiResponseType
            ' The one-element array carries merchantAuthentication as the only wrapped parameter.
            ' Nothing is not checked for here; whatever value is passed goes to the serializer.
            Dim results() As Object = Me.Invoke("AuthenticateTest", New Object() {merchantAuthentication})
            ' Returns the same response type as IsAlive, taken from the first element of the
            ' results array.
            Return CType(results(0),ANetApiResponseType)
        End Function
        
        '''<remarks/>
        Public Function BeginAuthenticateTest(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form. The same credentials object is serialized when the request is
            ' sent, and callback fires on completion.
            Return Me.BeginInvoke("AuthenticateTest", New Object() {merchantAuthentication}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAuthenticateTest(ByVal asyncResult As System.IAsyncResult) As ANetApiResponseType
            ' Pairs with BeginAuthenticateTest and rethrows any failure from that request when
            ' called.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ANetApiResponseType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AuthenticateTestAsync(ByVal merchantAuthentication As MerchantAuthenticationType)
            ' Passes Nothing as userState, which AuthenticateTestCompleted reports back unchanged.
            Me.AuthenticateTestAsync(merchantAuthentication, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AuthenticateTestAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal userState As Object)
            ' Creates the relay on the first asynchronous call only; afterwards the cached
            ' delegate is reused.
            If (Me.AuthenticateTestOperationCompleted Is Nothing) Then
                Me.AuthenticateTestOperationCompleted = AddressOf Me.OnAuthenticateTestOperationCompleted
            End If
            ' The operation name and the argument array mirror the blocking AuthenticateTest, so
            ' all three call styles send an identical request.
            Me.InvokeAsync("AuthenticateTest", New Object() {merchantAuthentication}, Me.AuthenticateTestOperationCompleted, userState)
        End Sub
        
        Private Sub OnAuthenticateTestOperationCompleted(ByVal arg As Object)
            ' Skips raising when no handler is attached to AuthenticateTestCompleted, so an
            ' unobserved failure leaves no trace.
            If (Not (Me.AuthenticateTestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base completion data in AuthenticateTestCompletedEventArgs, with this
                ' client instance as sender.
                RaiseEvent AuthenticateTestCompleted(Me, New AuthenticateTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/ARBCreateSubscription", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ARBCreateSubscription(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal subscription As ARBSubscriptionType) As ARBCreateSubscriptionResponseType
            ' The array order, credentials first and then subscription, must match this method's
            ' parameter order, because Invoke maps array elements to the wrapped request's child
            ' elements by position.
            Dim results() As Object = Me.Invoke("ARBCreateSubscription", New Object() {merchantAuthentication, subscription})
            ' The first element of the response array is cast to the subscription-creation
            ' response type; a mismatched type throws InvalidCastException.
            Return CType(results(0),ARBCreateSubscriptionResponseType)
        End Function
        
        '''<remarks/>
        Public Function BeginARBCreateSubscription(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal subscription As ARBSubscriptionType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two arguments in the same order as the blocking call, followed by the callback
            ' and the caller's state object.
            Return Me.BeginInvoke("ARBCreateSubscription", New Object() {merchantAuthentication, subscription}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndARBCreateSubscription(ByVal asyncResult As System.IAsyncResult) As ARBCreateSubscriptionResponseType
            ' Completes BeginARBCreateSubscription, blocking if the request is still running, and
            ' surfaces any SOAP fault as an exception.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ARBCreateSubscriptionResponseType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ARBCreateSubscriptionAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal subscription As ARBSubscriptionType)
            ' Convenience overload that supplies Nothing for userState.
            Me.ARBCreateSubscriptionAsync(merchantAuthentication, subscription, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ARBCreateSubscriptionAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal subscription As ARBSubscriptionType, ByVal userState As Object)
            ' Lazily binds OnARBCreateSubscriptionOperationCompleted so that InvokeAsync has a
            ' SendOrPostCallback to post back to.
            If (Me.ARBCreateSubscriptionOperationCompleted Is Nothing) Then
                Me.ARBCreateSubscriptionOperationCompleted = AddressOf Me.OnARBCreateSubscriptionOperationCompleted
            End If
            ' Fire-and-forget start; the result is delivered only through
            ' ARBCreateSubscriptionCompleted.
            Me.InvokeAsync("ARBCreateSubscription", New Object() {merchantAuthentication, subscription}, Me.ARBCreateSubscriptionOperationCompleted, userState)
        End Sub
        
        Private Sub OnARBCreateSubscriptionOperationCompleted(ByVal arg As Object)
            ' No subscriber means the created subscription's response is discarded.
            If (Not (Me.ARBCreateSubscriptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ARBCreateSubscriptionCompleted(Me, New ARBCreateSubscriptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/ARBUpdateSubscription", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ARBUpdateSubscription(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal subscriptionId As Long, ByVal subscription As ARBSubscriptionType) As ARBUpdateSubscriptionResponseType
            ' subscriptionId is a Long and is boxed into the Object array. It can never be
            ' Nothing, so an id is always sent, even when it is zero. The order of identifier
            ' before subscription must match the signature.
            Dim results() As Object = Me.Invoke("ARBUpdateSubscription", New Object() {merchantAuthentication, subscriptionId, subscription})
            ' Casts the first response element to the update response type.
            Return CType(results(0),ARBUpdateSubscriptionResponseType)
        End Function
        
        '''<remarks/>
        Public Function BeginARBUpdateSubscription(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal subscriptionId As Long, ByVal subscription As ARBSubscriptionType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start with the same three-argument payload as ARBUpdateSubscription.
            Return Me.BeginInvoke("ARBUpdateSubscription", New Object() {merchantAuthentication, subscriptionId, subscription}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndARBUpdateSubscription(ByVal asyncResult As System.IAsyncResult) As ARBUpdateSubscriptionResponseType
            ' Waits for and returns the result of BeginARBUpdateSubscription, rethrowing errors
            ' from that call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ARBUpdateSubscriptionResponseType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ARBUpdateSubscriptionAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal subscriptionId As Long, ByVal subscription As ARBSubscriptionType)
            ' Delegates to the four-argument overload with a Nothing user state.
            Me.ARBUpdateSubscriptionAsync(merchantAuthentication, subscriptionId, subscription, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ARBUpdateSubscriptionAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal subscriptionId As Long, ByVal subscription As ARBSubscriptionType, ByVal userState As Object)
            ' Reuses the cached relay if an earlier update call already created it.
            If (Me.ARBUpdateSubscriptionOperationCompleted Is Nothing) Then
                Me.ARBUpdateSubscriptionOperationCompleted = AddressOf Me.OnARBUpdateSubscriptionOperationCompleted
            End If
            ' The request body is built from the same array shape as the synchronous form, so each
            ' style sends the same message.
            Me.InvokeAsync("ARBUpdateSubscription", New Object() {merchantAuthentication, subscriptionId, subscription}, Me.ARBUpdateSubscriptionOperationCompleted, userState)
        End Sub
        
        Private Sub OnARBUpdateSubscriptionOperationCompleted(ByVal arg As Object)
            If (Not (Me.ARBUpdateSubscriptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the raw completion data to ARBUpdateSubscriptionCompletedEventArgs with Me
                ' as sender.
                RaiseEvent ARBUpdateSubscriptionCompleted(Me, New ARBUpdateSubscriptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/ARBCancelSubscription", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ARBCancelSubscription(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal subscriptionId As Long) As ARBCancelSubscriptionResponseType
            ' Only the credentials and the boxed Long subscription id are sent; no subscription
            ' body accompanies a cancel request.
            Dim results() As Object = Me.Invoke("ARBCancelSubscription", New Object() {merchantAuthentication, subscriptionId})
            ' A successful round trip still returns the typed response. Whether the cancel itself
            ' succeeded must be read from that response, because Invoke throws only on transport
            ' errors and SOAP faults.
            Return CType(results(0),ARBCancelSubscriptionResponseType)
        End Function
        
        '''<remarks/>
        Public Function BeginARBCancelSubscription(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal subscriptionId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the cancel request; callback and asyncState follow the two operation
            ' arguments.
            Return Me.BeginInvoke("ARBCancelSubscription", New Object() {merchantAuthentication, subscriptionId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndARBCancelSubscription(ByVal asyncResult As System.IAsyncResult) As ARBCancelSubscriptionResponseType
            ' Blocks until the cancel started by BeginARBCancelSubscription ends.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ARBCancelSubscriptionResponseType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ARBCancelSubscriptionAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal subscriptionId As Long)
            ' Passes Nothing as userState to the full overload.
            Me.ARBCancelSubscriptionAsync(merchantAuthentication, subscriptionId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ARBCancelSubscriptionAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal subscriptionId As Long, ByVal userState As Object)
            If (Me.ARBCancelSubscriptionOperationCompleted Is Nothing) Then
                Me.ARBCancelSubscriptionOperationCompleted = AddressOf Me.OnARBCancelSubscriptionOperationCompleted
            End If
            ' Returns immediately. Completion is routed through the cached delegate to
            ' OnARBCancelSubscriptionOperationCompleted.
            Me.InvokeAsync("ARBCancelSubscription", New Object() {merchantAuthentication, subscriptionId}, Me.ARBCancelSubscriptionOperationCompleted, userState)
        End Sub
        
        Private Sub OnARBCancelSubscriptionOperationCompleted(ByVal arg As Object)
            ' Drops the outcome silently when ARBCancelSubscriptionCompleted has no handlers.
            If (Not (Me.ARBCancelSubscriptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ARBCancelSubscriptionCompleted(Me, New ARBCancelSubscriptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/CreateCustomerProfile", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateCustomerProfile(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal profile As CustomerProfileType, ByVal validationMode As ValidationModeEnum) As CreateCustomerProfileResponseType
            ' Three wrapped parameters in signature order. validationMode is a ValidationModeEnum
            ' and the XML serializer writes it as its enum member name, not as a number.
            Dim results() As Object = Me.Invoke("CreateCustomerProfile", New Object() {merchantAuthentication, profile, validationMode})
            ' The first element of the results array holds the creation response.
            Return CType(results(0),CreateCustomerProfileResponseType)
        End Function
        
        '''<remarks/>
        Public Function BeginCreateCustomerProfile(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal profile As CustomerProfileType, ByVal validationMode As ValidationModeEnum, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts profile creation without blocking, carrying the same three arguments.
            Return Me.BeginInvoke("CreateCustomerProfile", New Object() {merchantAuthentication, profile, validationMode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCreateCustomerProfile(ByVal asyncResult As System.IAsyncResult) As CreateCustomerProfileResponseType
            ' Collects the response of BeginCreateCustomerProfile and rethrows any fault raised
            ' while it ran.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CreateCustomerProfileResponseType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateCustomerProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal profile As CustomerProfileType, ByVal validationMode As ValidationModeEnum)
            ' Shorter overload that sends no user state.
            Me.CreateCustomerProfileAsync(merchantAuthentication, profile, validationMode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateCustomerProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal profile As CustomerProfileType, ByVal validationMode As ValidationModeEnum, ByVal userState As Object)
            ' The delegate is created at most once per instance on this path and stored for reuse.
            If (Me.CreateCustomerProfileOperationCompleted Is Nothing) Then
                Me.CreateCustomerProfileOperationCompleted = AddressOf Me.OnCreateCustomerProfileOperationCompleted
            End If
            ' The operation name string must stay in step with the CreateCustomerProfile method
            ' name, because the base class resolves its SOAP settings from it.
            Me.InvokeAsync("CreateCustomerProfile", New Object() {merchantAuthentication, profile, validationMode}, Me.CreateCustomerProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateCustomerProfileOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateCustomerProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises CreateCustomerProfileCompleted with the results, error, cancel flag and
                ' user state reported by the base class.
                RaiseEvent CreateCustomerProfileCompleted(Me, New CreateCustomerProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/CreateCustomerPaymentProfile", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateCustomerPaymentProfile(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal paymentProfile As CustomerPaymentProfileType, ByVal validationMode As ValidationModeEnum) As CreateCustomerPaymentProfileResponseType
            ' Four parameters in order: credentials, the Long profile id, the payment profile and
            ' validationMode. Reordering this array without reordering the signature would put
            ' values into the wrong request elements.
            Dim results() As Object = Me.Invoke("CreateCustomerPaymentProfile", New Object() {merchantAuthentication, customerProfileId, paymentProfile, validationMode})
            ' Returns the payment-profile creation response held in the first result element.
            Return CType(results(0),CreateCustomerPaymentProfileResponseType)
        End Function
        
        '''<remarks/>
        Public Function BeginCreateCustomerPaymentProfile(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal paymentProfile As CustomerPaymentProfileType, ByVal validationMode As ValidationModeEnum, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous counterpart; the array shape is identical to the blocking method's.
            Return Me.BeginInvoke("CreateCustomerPaymentProfile", New Object() {merchantAuthentication, customerProfileId, paymentProfile, validationMode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCreateCustomerPaymentProfile(ByVal asyncResult As System.IAsyncResult) As CreateCustomerPaymentProfileResponseType
            ' Finishes BeginCreateCustomerPaymentProfile and returns its typed response.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CreateCustomerPaymentProfileResponseType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateCustomerPaymentProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal paymentProfile As CustomerPaymentProfileType, ByVal validationMode As ValidationModeEnum)
            ' Forwards all four operation arguments plus a Nothing user state.
            Me.CreateCustomerPaymentProfileAsync(merchantAuthentication, customerProfileId, paymentProfile, validationMode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateCustomerPaymentProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal paymentProfile As CustomerPaymentProfileType, ByVal validationMode As ValidationModeEnum, ByVal userState As Object)
            If (Me.CreateCustomerPaymentProfileOperationCompleted Is Nothing) Then
                Me.CreateCustomerPaymentProfileOperationCompleted = AddressOf Me.OnCreateCustomerPaymentProfileOperationCompleted
            End If
            ' Starts the call and returns. Any exception from the request reaches the handler
            ' through the event's Error rather than being thrown here.
            Me.InvokeAsync("CreateCustomerPaymentProfile", New Object() {merchantAuthentication, customerProfileId, paymentProfile, validationMode}, Me.CreateCustomerPaymentProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateCustomerPaymentProfileOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when the CreateCustomerPaymentProfileCompleted backing field is
            ' empty.
            If (Not (Me.CreateCustomerPaymentProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateCustomerPaymentProfileCompleted(Me, New CreateCustomerPaymentProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/CreateCustomerShippingAddress", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateCustomerShippingAddress(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal address As CustomerAddressType) As CreateCustomerShippingAddressResponseType
            ' Sends the credentials, the boxed profile id and the address object, in that order.
            Dim results() As Object = Me.Invoke("CreateCustomerShippingAddress", New Object() {merchantAuthentication, customerProfileId, address})
            ' The first response element is cast to the shipping-address creation response.
            Return CType(results(0),CreateCustomerShippingAddressResponseType)
        End Function
        
        '''<remarks/>
        Public Function BeginCreateCustomerShippingAddress(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal address As CustomerAddressType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of the same request, carrying callback and state after the three
            ' arguments.
            Return Me.BeginInvoke("CreateCustomerShippingAddress", New Object() {merchantAuthentication, customerProfileId, address}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCreateCustomerShippingAddress(ByVal asyncResult As System.IAsyncResult) As CreateCustomerShippingAddressResponseType
            ' Blocks for the outcome of BeginCreateCustomerShippingAddress.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CreateCustomerShippingAddressResponseType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateCustomerShippingAddressAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal address As CustomerAddressType)
            ' No-state overload that passes Nothing through.
            Me.CreateCustomerShippingAddressAsync(merchantAuthentication, customerProfileId, address, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateCustomerShippingAddressAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal address As CustomerAddressType, ByVal userState As Object)
            If (Me.CreateCustomerShippingAddressOperationCompleted Is Nothing) Then
                Me.CreateCustomerShippingAddressOperationCompleted = AddressOf Me.OnCreateCustomerShippingAddressOperationCompleted
            End If
            ' Completion is delivered through OnCreateCustomerShippingAddressOperationCompleted on
            ' the captured synchronization context.
            Me.InvokeAsync("CreateCustomerShippingAddress", New Object() {merchantAuthentication, customerProfileId, address}, Me.CreateCustomerShippingAddressOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateCustomerShippingAddressOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateCustomerShippingAddressCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event fires with Me as sender and the four completion values from the base
                ' class.
                RaiseEvent CreateCustomerShippingAddressCompleted(Me, New CreateCustomerShippingAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/GetCustomerProfile", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomerProfile(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long) As GetCustomerProfileResponseType
            ' Only identifiers travel in this request: the credentials and the boxed Long profile
            ' id.
            Dim results() As Object = Me.Invoke("GetCustomerProfile", New Object() {merchantAuthentication, customerProfileId})
            ' The returned profile arrives inside the typed response taken from the first result
            ' element.
            Return CType(results(0),GetCustomerProfileResponseType)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCustomerProfile(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the lookup; the result is collected with EndGetCustomerProfile.
            Return Me.BeginInvoke("GetCustomerProfile", New Object() {merchantAuthentication, customerProfileId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCustomerProfile(ByVal asyncResult As System.IAsyncResult) As GetCustomerProfileResponseType
            ' Waits for the lookup started by BeginGetCustomerProfile and rethrows errors from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),GetCustomerProfileResponseType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCustomerProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long)
            ' Passes Nothing as userState, so the Completed event carries Nothing back.
            Me.GetCustomerProfileAsync(merchantAuthentication, customerProfileId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCustomerProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal userState As Object)
            If (Me.GetCustomerProfileOperationCompleted Is Nothing) Then
                Me.GetCustomerProfileOperationCompleted = AddressOf Me.OnGetCustomerProfileOperationCompleted
            End If
            ' The asynchronous form sends the same two-element array as GetCustomerProfile.
            Me.InvokeAsync("GetCustomerProfile", New Object() {merchantAuthentication, customerProfileId}, Me.GetCustomerProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCustomerProfileOperationCompleted(ByVal arg As Object)
            ' Without a handler on GetCustomerProfileCompleted, the fetched data is discarded.
            If (Not (Me.GetCustomerProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCustomerProfileCompleted(Me, New GetCustomerProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/GetCustomerPaymentProfile", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomerPaymentProfile(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerPaymentProfileId As Long) As GetCustomerPaymentProfileResponseType
            ' Two Long ids follow the credentials, the profile id first and then the
            ' payment-profile id. Swapping them in the array would send each in the other's
            ' element.
            Dim results() As Object = Me.Invoke("GetCustomerPaymentProfile", New Object() {merchantAuthentication, customerProfileId, customerPaymentProfileId})
            ' Casts the first response element to the payment-profile lookup response.
            Return CType(results(0),GetCustomerPaymentProfileResponseType)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCustomerPaymentProfile(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerPaymentProfileId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the lookup with the same ordered ids as the blocking method.
            Return Me.BeginInvoke("GetCustomerPaymentProfile", New Object() {merchantAuthentication, customerProfileId, customerPaymentProfileId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCustomerPaymentProfile(ByVal asyncResult As System.IAsyncResult) As GetCustomerPaymentProfileResponseType
            ' Blocks for the lookup begun by BeginGetCustomerPaymentProfile.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),GetCustomerPaymentProfileResponseType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCustomerPaymentProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerPaymentProfileId As Long)
            ' Adds a Nothing user state and defers to the full overload.
            Me.GetCustomerPaymentProfileAsync(merchantAuthentication, customerProfileId, customerPaymentProfileId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCustomerPaymentProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerPaymentProfileId As Long, ByVal userState As Object)
            If (Me.GetCustomerPaymentProfileOperationCompleted Is Nothing) Then
                Me.GetCustomerPaymentProfileOperationCompleted = AddressOf Me.OnGetCustomerPaymentProfileOperationCompleted
            End If
            ' Sends the request and returns without waiting; the outcome comes back through
            ' GetCustomerPaymentProfileCompleted.
            Me.InvokeAsync("GetCustomerPaymentProfile", New Object() {merchantAuthentication, customerProfileId, customerPaymentProfileId}, Me.GetCustomerPaymentProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCustomerPaymentProfileOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCustomerPaymentProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Carries the results array, any error, the cancel flag and the caller's state
                ' into the typed event arguments.
                RaiseEvent GetCustomerPaymentProfileCompleted(Me, New GetCustomerPaymentProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/GetCustomerShippingAddress", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomerShippingAddress(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerAddressId As Long) As GetCustomerShippingAddressResponseType
            ' Credentials, profile id, then address id, matching the parameter order. Both ids are
            ' Long and are sent even when zero.
            Dim results() As Object = Me.Invoke("GetCustomerShippingAddress", New Object() {merchantAuthentication, customerProfileId, customerAddressId})
            ' The first element of the results array is cast to the shipping-address lookup
            ' response.
            Return CType(results(0),GetCustomerShippingAddressResponseType)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCustomerShippingAddress(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerAddressId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start of the address lookup.
            Return Me.BeginInvoke("GetCustomerShippingAddress", New Object() {merchantAuthentication, customerProfileId, customerAddressId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCustomerShippingAddress(ByVal asyncResult As System.IAsyncResult) As GetCustomerShippingAddressResponseType
            ' Ends the lookup begun by BeginGetCustomerShippingAddress, rethrowing any error from
            ' it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),GetCustomerShippingAddressResponseType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCustomerShippingAddressAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerAddressId As Long)
            ' Convenience form that fixes userState to Nothing.
            Me.GetCustomerShippingAddressAsync(merchantAuthentication, customerProfileId, customerAddressId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCustomerShippingAddressAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerAddressId As Long, ByVal userState As Object)
            If (Me.GetCustomerShippingAddressOperationCompleted Is Nothing) Then
                Me.GetCustomerShippingAddressOperationCompleted = AddressOf Me.OnGetCustomerShippingAddressOperationCompleted
            End If
            ' The same three-element payload is used by all three call styles of this operation.
            Me.InvokeAsync("GetCustomerShippingAddress", New Object() {merchantAuthentication, customerProfileId, customerAddressId}, Me.GetCustomerShippingAddressOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCustomerShippingAddressOperationCompleted(ByVal arg As Object)
            ' Raises only when GetCustomerShippingAddressCompleted has at least one handler.
            If (Not (Me.GetCustomerShippingAddressCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCustomerShippingAddressCompleted(Me, New GetCustomerShippingAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/UpdateCustomerProfile", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateCustomerProfile(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal profile As CustomerProfileExType) As UpdateCustomerProfileResponseType
            ' Sends the credentials and a CustomerProfileExType in that order. No profile id
            ' parameter is passed separately, so any id travels inside the profile object.
            Dim results() As Object = Me.Invoke("UpdateCustomerProfile", New Object() {merchantAuthentication, profile})
            ' Casts the first result element to the profile update response.
            Return CType(results(0),UpdateCustomerProfileResponseType)
        End Function
        
        '''<remarks/>
        Public Function BeginUpdateCustomerProfile(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal profile As CustomerProfileExType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the update; the callback fires on completion and asyncState is handed back.
            Return Me.BeginInvoke("UpdateCustomerProfile", New Object() {merchantAuthentication, profile}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUpdateCustomerProfile(ByVal asyncResult As System.IAsyncResult) As UpdateCustomerProfileResponseType
            ' Completes BeginUpdateCustomerProfile and surfaces any fault from it as an exception.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),UpdateCustomerProfileResponseType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateCustomerProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal profile As CustomerProfileExType)
            ' Calls the state-taking overload with Nothing.
            Me.UpdateCustomerProfileAsync(merchantAuthentication, profile, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateCustomerProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal profile As CustomerProfileExType, ByVal userState As Object)
            If (Me.UpdateCustomerProfileOperationCompleted Is Nothing) Then
                Me.UpdateCustomerProfileOperationCompleted = AddressOf Me.OnUpdateCustomerProfileOperationCompleted
            End If
            ' Queues the update and returns at once; the result reaches subscribers through
            ' UpdateCustomerProfileCompleted.
            Me.InvokeAsync("UpdateCustomerProfile", New Object() {merchantAuthentication, profile}, Me.UpdateCustomerProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateCustomerProfileOperationCompleted(ByVal arg As Object)
            ' An update that finishes while UpdateCustomerProfileCompleted has no subscribers goes
            ' unreported.
            If (Not (Me.UpdateCustomerProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateCustomerProfileCompleted(Me, New UpdateCustomerProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/UpdateCustomerPaymentProfile", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateCustomerPaymentProfile(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal paymentProfile As CustomerPaymentProfileExType, ByVal validationMode As ValidationModeEnum) As UpdateCustomerPaymentProfileResponseType
            ' Four parameters in signature order: credentials, the Long profile id, the payment
            ' profile and validationMode. validationMode is written by enum member name.
            Dim results() As Object = Me.Invoke("UpdateCustomerPaymentProfile", New Object() {merchantAuthentication, customerProfileId, paymentProfile, validationMode})
            ' The first element of the response array holds the payment-profile update response.
            Return CType(results(0),UpdateCustomerPaymentProfileResponseType)
        End Function
        
        '''<remarks/>
        Public Function BeginUpdateCustomerPaymentProfile(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal paymentProfile As CustomerPaymentProfileExType, ByVal validationMode As ValidationModeEnum, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking update with the same four arguments, then callback and state.
            Return Me.BeginInvoke("UpdateCustomerPaymentProfile", New Object() {merchantAuthentication, customerProfileId, paymentProfile, validationMode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUpdateCustomerPaymentProfile(ByVal asyncResult As System.IAsyncResult) As UpdateCustomerPaymentProfileResponseType
            ' Blocks until BeginUpdateCustomerPaymentProfile completes.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),UpdateCustomerPaymentProfileResponseType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateCustomerPaymentProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal paymentProfile As CustomerPaymentProfileExType, ByVal validationMode As ValidationModeEnum)
            ' Supplies a Nothing user state on behalf of the caller.
            Me.UpdateCustomerPaymentProfileAsync(merchantAuthentication, customerProfileId, paymentProfile, validationMode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateCustomerPaymentProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal paymentProfile As CustomerPaymentProfileExType, ByVal validationMode As ValidationModeEnum, ByVal userState As Object)
            If (Me.UpdateCustomerPaymentProfileOperationCompleted Is Nothing) Then
                Me.UpdateCustomerPaymentProfileOperationCompleted = AddressOf Me.OnUpdateCustomerPaymentProfileOperationCompleted
            End If
            ' Starts the update. A failure reaches UpdateCustomerPaymentProfileCompleted through
            ' its Error property and is not thrown to this caller.
            Me.InvokeAsync("UpdateCustomerPaymentProfile", New Object() {merchantAuthentication, customerProfileId, paymentProfile, validationMode}, Me.UpdateCustomerPaymentProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateCustomerPaymentProfileOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateCustomerPaymentProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds UpdateCustomerPaymentProfileCompletedEventArgs from the base completion
                ' data and raises it.
                RaiseEvent UpdateCustomerPaymentProfileCompleted(Me, New UpdateCustomerPaymentProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/UpdateCustomerShippingAddress", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateCustomerShippingAddress(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal address As CustomerAddressExType) As UpdateCustomerShippingAddressResponseType
            ' Credentials, boxed profile id, then the address object, in signature order.
            Dim results() As Object = Me.Invoke("UpdateCustomerShippingAddress", New Object() {merchantAuthentication, customerProfileId, address})
            ' Casts the first result element to the address update response.
            Return CType(results(0),UpdateCustomerShippingAddressResponseType)
        End Function
        
        '''<remarks/>
        Public Function BeginUpdateCustomerShippingAddress(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal address As CustomerAddressExType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the address update; collect it with EndUpdateCustomerShippingAddress.
            Return Me.BeginInvoke("UpdateCustomerShippingAddress", New Object() {merchantAuthentication, customerProfileId, address}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUpdateCustomerShippingAddress(ByVal asyncResult As System.IAsyncResult) As UpdateCustomerShippingAddressResponseType
            ' Waits for the address update and rethrows failures that occurred while it ran.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),UpdateCustomerShippingAddressResponseType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateCustomerShippingAddressAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal address As CustomerAddressExType)
            ' Overload without user state; the event reports Nothing for it.
            Me.UpdateCustomerShippingAddressAsync(merchantAuthentication, customerProfileId, address, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateCustomerShippingAddressAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal address As CustomerAddressExType, ByVal userState As Object)
            If (Me.UpdateCustomerShippingAddressOperationCompleted Is Nothing) Then
                Me.UpdateCustomerShippingAddressOperationCompleted = AddressOf Me.OnUpdateCustomerShippingAddressOperationCompleted
            End If
            ' Same operation name and argument order as the synchronous method, started without
            ' blocking.
            Me.InvokeAsync("UpdateCustomerShippingAddress", New Object() {merchantAuthentication, customerProfileId, address}, Me.UpdateCustomerShippingAddressOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateCustomerShippingAddressOperationCompleted(ByVal arg As Object)
            ' Skips raising when UpdateCustomerShippingAddressCompleted has no handlers.
            If (Not (Me.UpdateCustomerShippingAddressCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateCustomerShippingAddressCompleted(Me, New UpdateCustomerShippingAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/DeleteCustomerProfile", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteCustomerProfile(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long) As DeleteCustomerProfileResponseType
            ' Sends only the credentials and the boxed profile id to identify the profile to
            ' delete.
            Dim results() As Object = Me.Invoke("DeleteCustomerProfile", New Object() {merchantAuthentication, customerProfileId})
            ' The typed delete response is the first element of the results array. Whether the
            ' deletion succeeded must be read from it, since only transport errors and SOAP faults
            ' throw.
            Return CType(results(0),DeleteCustomerProfileResponseType)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteCustomerProfile(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the delete without waiting for it.
            Return Me.BeginInvoke("DeleteCustomerProfile", New Object() {merchantAuthentication, customerProfileId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteCustomerProfile(ByVal asyncResult As System.IAsyncResult) As DeleteCustomerProfileResponseType
            ' Blocks for the delete begun by BeginDeleteCustomerProfile.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),DeleteCustomerProfileResponseType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteCustomerProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long)
            ' Passes Nothing as userState to the three-argument overload.
            Me.DeleteCustomerProfileAsync(merchantAuthentication, customerProfileId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteCustomerProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal userState As Object)
            If (Me.DeleteCustomerProfileOperationCompleted Is Nothing) Then
                Me.DeleteCustomerProfileOperationCompleted = AddressOf Me.OnDeleteCustomerProfileOperationCompleted
            End If
            ' Returns at once; the result is posted back through the cached relay delegate.
            Me.InvokeAsync("DeleteCustomerProfile", New Object() {merchantAuthentication, customerProfileId}, Me.DeleteCustomerProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteCustomerProfileOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteCustomerProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises DeleteCustomerProfileCompleted with the completion values reported by the
                ' base class.
                RaiseEvent DeleteCustomerProfileCompleted(Me, New DeleteCustomerProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/DeleteCustomerPaymentProfile", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteCustomerPaymentProfile(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerPaymentProfileId As Long) As DeleteCustomerPaymentProfileResponseType
            ' Two Long ids follow the credentials, the owning profile first and then the payment
            ' profile, matching the signature.
            Dim results() As Object = Me.Invoke("DeleteCustomerPaymentProfile", New Object() {merchantAuthentication, customerProfileId, customerPaymentProfileId})
            ' Casts the first result element to the payment-profile delete response.
            Return CType(results(0),DeleteCustomerPaymentProfileResponseType)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteCustomerPaymentProfile(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerPaymentProfileId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous delete carrying the same ordered ids.
            Return Me.BeginInvoke("DeleteCustomerPaymentProfile", New Object() {merchantAuthentication, customerProfileId, customerPaymentProfileId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteCustomerPaymentProfile(ByVal asyncResult As System.IAsyncResult) As DeleteCustomerPaymentProfileResponseType
            ' Ends BeginDeleteCustomerPaymentProfile and returns its response.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),DeleteCustomerPaymentProfileResponseType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteCustomerPaymentProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerPaymentProfileId As Long)
            ' No-state convenience overload.
            Me.DeleteCustomerPaymentProfileAsync(merchantAuthentication, customerProfileId, customerPaymentProfileId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteCustomerPaymentProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerPaymentProfileId As Long, ByVal userState As Object)
            If (Me.DeleteCustomerPaymentProfileOperationCompleted Is Nothing) Then
                Me.DeleteCustomerPaymentProfileOperationCompleted = AddressOf Me.OnDeleteCustomerPaymentProfileOperationCompleted
            End If
            ' Sends the delete request without blocking the caller.
            Me.InvokeAsync("DeleteCustomerPaymentProfile", New Object() {merchantAuthentication, customerProfileId, customerPaymentProfileId}, Me.DeleteCustomerPaymentProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteCustomerPaymentProfileOperationCompleted(ByVal arg As Object)
            ' The outcome is dropped if DeleteCustomerPaymentProfileCompleted has no subscriber.
            If (Not (Me.DeleteCustomerPaymentProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteCustomerPaymentProfileCompleted(Me, New DeleteCustomerPaymentProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/DeleteCustomerShippingAddress", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteCustomerShippingAddress(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerAddressId As Long) As DeleteCustomerShippingAddressResponseType
            ' Credentials, profile id, then address id; both ids are boxed Longs and are always
            ' sent.
            Dim results() As Object = Me.Invoke("DeleteCustomerShippingAddress", New Object() {merchantAuthentication, customerProfileId, customerAddressId})
            ' The first element of the results array holds the address delete response.
            Return CType(results(0),DeleteCustomerShippingAddressResponseType)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteCustomerShippingAddress(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerAddressId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the address delete asynchronously.
            Return Me.BeginInvoke("DeleteCustomerShippingAddress", New Object() {merchantAuthentication, customerProfileId, customerAddressId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteCustomerShippingAddress(ByVal asyncResult As System.IAsyncResult) As DeleteCustomerShippingAddressResponseType
            ' Waits for the address delete and rethrows any error from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),DeleteCustomerShippingAddressResponseType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteCustomerShippingAddressAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerAddressId As Long)
            ' Forwards the call with a Nothing user state.
            Me.DeleteCustomerShippingAddressAsync(merchantAuthentication, customerProfileId, customerAddressId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteCustomerShippingAddressAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerAddressId As Long, ByVal userState As Object)
            If (Me.DeleteCustomerShippingAddressOperationCompleted Is Nothing) Then
                Me.DeleteCustomerShippingAddressOperationCompleted = AddressOf Me.OnDeleteCustomerShippingAddressOperationCompleted
            End If
            ' Same three-element array as the blocking delete, so the request bodies match.
            Me.InvokeAsync("DeleteCustomerShippingAddress", New Object() {merchantAuthentication, customerProfileId, customerAddressId}, Me.DeleteCustomerShippingAddressOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteCustomerShippingAddressOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteCustomerShippingAddressCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the base completion data to
                ' DeleteCustomerShippingAddressCompletedEventArgs and raises the event with Me as
                ' sender.
                RaiseEvent DeleteCustomerShippingAddressCompleted(Me, New DeleteCustomerShippingAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/CreateCustomerProfileTransaction", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateCustomerProfileTransaction(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal transaction As ProfileTransactionType, ByVal extraOptions As String) As CreateCustomerProfileTransactionResponseType
            ' Sends the credentials, the transaction object and extraOptions in that order.
            ' extraOptions is a plain String, passed as given, including Nothing.
            Dim results() As Object = Me.Invoke("CreateCustomerProfileTransaction", New Object() {merchantAuthentication, transaction, extraOptions})
            ' Casts the first result element to the transaction response; a server-side decline
            ' still arrives as a normal response, not as an exception from this cast.
            Return CType(results(0),CreateCustomerProfileTransactionResponseType)
        End Function
        
        '''<remarks/>
        Public Function BeginCreateCustomerProfileTransaction(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal transaction As ProfileTransactionType, ByVal extraOptions As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the transaction request; callback and state follow the three operation
            ' arguments.
            Return Me.BeginInvoke("CreateCustomerProfileTransaction", New Object() {merchantAuthentication, transaction, extraOptions}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCreateCustomerProfileTransaction(ByVal asyncResult As System.IAsyncResult) As CreateCustomerProfileTransactionResponseType
            ' Blocks until the transaction request finishes and rethrows any fault raised during
            ' it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CreateCustomerProfileTransactionResponseType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateCustomerProfileTransactionAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal transaction As ProfileTransactionType, ByVal extraOptions As String)
            ' Calls the full overload with Nothing as userState.
            Me.CreateCustomerProfileTransactionAsync(merchantAuthentication, transaction, extraOptions, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateCustomerProfileTransactionAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal transaction As ProfileTransactionType, ByVal extraOptions As String, ByVal userState As Object)
            If (Me.CreateCustomerProfileTransactionOperationCompleted Is Nothing) Then
                Me.CreateCustomerProfileTransactionOperationCompleted = AddressOf Me.OnCreateCustomerProfileTransactionOperationCompleted
            End If
            ' Starts the transaction without blocking; its outcome reaches
            ' CreateCustomerProfileTransactionCompleted only.
            Me.InvokeAsync("CreateCustomerProfileTransaction", New Object() {merchantAuthentication, transaction, extraOptions}, Me.CreateCustomerProfileTransactionOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateCustomerProfileTransactionOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the transaction's response is discarded here even though
            ' the request itself completed.
            If (Not (Me.CreateCustomerProfileTransactionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateCustomerProfileTransactionCompleted(Me, New CreateCustomerProfileTransactionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/ValidateCustomerPaymentProfile", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ValidateCustomerPaymentProfile(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerPaymentProfileId As Long, ByVal customerShippingAddressId As Long, ByVal cardCode As String, ByVal validationMode As ValidationModeEnum) As ValidateCustomerPaymentProfileResponseType
            ' Six parameters in signature order: credentials, three Long ids (profile, payment
            ' profile, shipping address), the cardCode string and validationMode. The Long ids
            ' cannot be Nothing, so a zero shipping-address id is still sent as 0.
            Dim results() As Object = Me.Invoke("ValidateCustomerPaymentProfile", New Object() {merchantAuthentication, customerProfileId, customerPaymentProfileId, customerShippingAddressId, cardCode, validationMode})
            ' The first response element is cast to the validation response.
            Return CType(results(0),ValidateCustomerPaymentProfileResponseType)
        End Function
        
        '''<remarks/>
        Public Function BeginValidateCustomerPaymentProfile(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerPaymentProfileId As Long, ByVal customerShippingAddressId As Long, ByVal cardCode As String, ByVal validationMode As ValidationModeEnum, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous validation with the same six arguments, then callback and state.
            Return Me.BeginInvoke("ValidateCustomerPaymentProfile", New Object() {merchantAuthentication, customerProfileId, customerPaymentProfileId, customerShippingAddressId, cardCode, validationMode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndValidateCustomerPaymentProfile(ByVal asyncResult As System.IAsyncResult) As ValidateCustomerPaymentProfileResponseType
            ' Blocks until BeginValidateCustomerPaymentProfile completes.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ValidateCustomerPaymentProfileResponseType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ValidateCustomerPaymentProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerPaymentProfileId As Long, ByVal customerShippingAddressId As Long, ByVal cardCode As String, ByVal validationMode As ValidationModeEnum)
            ' Passes all six operation arguments plus a Nothing user state.
            Me.ValidateCustomerPaymentProfileAsync(merchantAuthentication, customerProfileId, customerPaymentProfileId, customerShippingAddressId, cardCode, validationMode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ValidateCustomerPaymentProfileAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal customerProfileId As Long, ByVal customerPaymentProfileId As Long, ByVal customerShippingAddressId As Long, ByVal cardCode As String, ByVal validationMode As ValidationModeEnum, ByVal userState As Object)
            If (Me.ValidateCustomerPaymentProfileOperationCompleted Is Nothing) Then
                Me.ValidateCustomerPaymentProfileOperationCompleted = AddressOf Me.OnValidateCustomerPaymentProfileOperationCompleted
            End If
            ' Returns at once; the validation outcome is delivered later through
            ' ValidateCustomerPaymentProfileCompleted.
            Me.InvokeAsync("ValidateCustomerPaymentProfile", New Object() {merchantAuthentication, customerProfileId, customerPaymentProfileId, customerShippingAddressId, cardCode, validationMode}, Me.ValidateCustomerPaymentProfileOperationCompleted, userState)
        End Sub
        
        Private Sub OnValidateCustomerPaymentProfileOperationCompleted(ByVal arg As Object)
            If (Not (Me.ValidateCustomerPaymentProfileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the event with the base class's results, error, cancel flag and caller
                ' state.
                RaiseEvent ValidateCustomerPaymentProfileCompleted(Me, New ValidateCustomerPaymentProfileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://api.authorize.net/soap/v1/GetCustomerProfileIds", RequestNamespace:="https://api.authorize.net/soap/v1/", ResponseNamespace:="https://api.authorize.net/soap/v1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomerProfileIds(ByVal merchantAuthentication As MerchantAuthenticationType) As GetCustomerProfileIdsResponseType
            ' Only the credentials are sent, since the operation takes no other parameter.
            Dim results() As Object = Me.Invoke("GetCustomerProfileIds", New Object() {merchantAuthentication})
            ' The first result element is the typed response that carries the ids.
            Return CType(results(0),GetCustomerProfileIdsResponseType)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCustomerProfileIds(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the id listing without blocking.
            Return Me.BeginInvoke("GetCustomerProfileIds", New Object() {merchantAuthentication}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCustomerProfileIds(ByVal asyncResult As System.IAsyncResult) As GetCustomerProfileIdsResponseType
            ' Waits for the listing started by BeginGetCustomerProfileIds.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),GetCustomerProfileIdsResponseType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCustomerProfileIdsAsync(ByVal merchantAuthentication As MerchantAuthenticationType)
            ' Supplies Nothing for userState.
            Me.GetCustomerProfileIdsAsync(merchantAuthentication, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCustomerProfileIdsAsync(ByVal merchantAuthentication As MerchantAuthenticationType, ByVal userState As Object)
            If (Me.GetCustomerProfileIdsOperationCompleted Is Nothing) Then
                Me.GetCustomerProfileIdsOperationCompleted = AddressOf Me.OnGetCustomerProfileIdsOperationCompleted
            End If
            ' Starts the listing; the result arrives through GetCustomerProfileIdsCompleted.
            Me.InvokeAsync("GetCustomerProfileIds", New Object() {merchantAuthentication}, Me.GetCustomerProfileIdsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCustomerProfileIdsOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when GetCustomerProfileIdsCompleted has no handlers, so the
            ' listing is then lost.
            If (Not (Me.GetCustomerProfileIdsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCustomerProfileIdsCompleted(Me, New GetCustomerProfileIdsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Forwards to the base class, which looks for a pending InvokeAsync call started with
            ' this same userState object. The object passed to an Async overload is therefore what
            ' a caller uses to single out which call to cancel.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing, or the String.Empty instance itself, yields False without any parsing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed string makes the Uri constructor throw UriFormatException,
            ' which propagates to the caller, either the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port is the explicit port or the scheme default, so an http URL without a port
            ' counts as 80 and fails the check even on localhost.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
