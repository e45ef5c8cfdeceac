' Calls a remote SOAP service through sixteen request/response operations, each offered as a
' blocking method and as an event-based async pair. A blocking method hands its one request object
' to the base SoapHttpClientProtocol.Invoke, which serializes it into a wrapped literal SOAP body,
' posts it to Url and returns the deserialized reply as the first array element. An async method
' caches one SendOrPostCallback per operation and starts InvokeAsync. On completion a private
' handler repackages the InvokeCompletedEventArgs and raises that operation's public Completed
' event. The Url and UseDefaultCredentials wrappers share one flag that decides whether default
' credentials are switched off when the endpoint moves away from a local host.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace PayPointWS
    
    ''' <summary>
    ''' WebServiceBinding names the SOAP binding and XML namespace that every operation below
    ''' belongs to. The two XmlInclude attributes register EPayResult and EPayRequest with the
    ''' XmlSerializer, so instances of those types can be written and read where a more general type
    ''' is declared. DebuggerStepThrough makes the debugger step over these members rather than into
    ''' them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="EPayWebServiceSoap", [Namespace]:="http://govconnect.com/epay"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPayResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EPayRequest))>  _
    Public Class EPayWebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for MakePaymentAsync, created on first use and reused afterwards.
        ''' Every other OperationCompleted field below plays the same role for its own operation. A
        ''' Nothing value only means that operation has not yet been started asynchronously.
        ''' </summary>
        Private MakePaymentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PaymentStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CancelPaymentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CalculateConvenienceFeeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RegistrationCRDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RegistrationInquiryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RegistrationLookupOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RegistrationLookupFSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RecurringPaymentCRDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RecurringPaymentInquiryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PINlessDebitCheckOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SettlePaymentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetrievePaymentsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetrievePaymentsExOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetrievePaymentsFSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetrieveSchedulesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the credential choice counts as explicit, either because a caller assigned
        ''' UseDefaultCredentials or because the constructor found a non-local endpoint. While it is
        ''' False, the Url setter may switch default credentials off on its own. Only the
        ''' constructor and the UseDefaultCredentials setter write it.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Assigns through the shadowing Url property, so the credential rule in its setter
            ' already applies to this first assignment while the flag still holds its default
            ' False.
            Me.Url = Global.Belbenix_PayPoint.My.MySettings.Default.Belbenix_PayPoint_PayPointWS_EPayWebService
            ' A local endpoint, as IsLocalFileSystemWebService defines it, gets the process's
            ' default credentials automatically.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Must come after the assignment above, because the UseDefaultCredentials setter
                ' has just set the flag to True. Without this reset, a later move to a remote Url
                ' would keep sending default credentials.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local configured endpoint the credential choice is treated as
                ' explicit, so later Url changes never alter UseDefaultCredentials by themselves.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base Url only for code holding an EPayWebService-typed reference. Code
        ''' that holds the object as SoapHttpClientProtocol reaches the base property directly and
        ''' skips the credential rule below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Switches default credentials off only when all three conditions hold: the
                ' current Url is local, nobody set the credential choice explicitly, and the new
                ' Url is not local. Example: moving from localhost on port 8080 to another host
                ' with the flag False turns UseDefaultCredentials off. Moving between two local
                ' ports, or any move after an explicit assignment, leaves it unchanged.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays False; going
                    ' through Me.UseDefaultCredentials would mark the choice as explicit. The
                    ' check reads MyBase.Url before the assignment below replaces it, so these two
                    ' steps must stay in this order.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment here, True or False, marks the credential choice as explicit. That
        ''' disables the automatic switch-off in the Url setter for the rest of the object's life,
        ''' since only the constructor clears the flag.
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
        
        ''' <summary>
        ''' Raised after MakePaymentAsync finishes, whether it succeeded, failed or was cancelled;
        ''' the other Completed events below follow the same pattern. InvokeAsync reports completion
        ''' through the AsyncOperation captured when the call started, so in a UI application
        ''' handlers run on the starting thread.
        ''' </summary>
        Public Event MakePaymentCompleted As MakePaymentCompletedEventHandler
        
        Public Event PaymentStatusCompleted As PaymentStatusCompletedEventHandler
        
        Public Event CancelPaymentCompleted As CancelPaymentCompletedEventHandler
        
        Public Event CalculateConvenienceFeeCompleted As CalculateConvenienceFeeCompletedEventHandler
        
        Public Event RegistrationCRDCompleted As RegistrationCRDCompletedEventHandler
        
        Public Event RegistrationInquiryCompleted As RegistrationInquiryCompletedEventHandler
        
        Public Event RegistrationLookupCompleted As RegistrationLookupCompletedEventHandler
        
        Public Event RegistrationLookupFSCompleted As RegistrationLookupFSCompletedEventHandler
        
        Public Event RecurringPaymentCRDCompleted As RecurringPaymentCRDCompletedEventHandler
        
        Public Event RecurringPaymentInquiryCompleted As RecurringPaymentInquiryCompletedEventHandler
        
        Public Event PINlessDebitCheckCompleted As PINlessDebitCheckCompletedEventHandler
        
        Public Event SettlePaymentCompleted As SettlePaymentCompletedEventHandler
        
        Public Event RetrievePaymentsCompleted As RetrievePaymentsCompletedEventHandler
        
        Public Event RetrievePaymentsExCompleted As RetrievePaymentsExCompletedEventHandler
        
        Public Event RetrievePaymentsFSCompleted As RetrievePaymentsFSCompletedEventHandler
        
        Public Event RetrieveSchedulesCompleted As RetrieveSchedulesCompletedEventHandler
        
        ''' <summary>
        ''' Blocking call for the MakePayment action. Wrapped parameter style places the request
        ''' inside an element named after the operation. Invoke throws a SoapException for a SOAP
        ''' fault and a WebException for transport failures, so no result object comes back in those
        ''' cases.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://govconnect.com/epay/MakePayment", RequestNamespace:="http://govconnect.com/epay", ResponseNamespace:="http://govconnect.com/epay", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MakePayment(ByVal request As EPayMakePaymentRequest) As EPayMakePaymentResult
            ' Invoke finds this method's SOAP attributes by the name string through reflection, so
            ' the string must match the method name exactly. Renaming one without the other makes
            ' the call fail.
            Dim results() As Object = Me.Invoke("MakePayment", New Object() {request})
            ' The reply carries a single return value at index 0. CType throws
            ' InvalidCastException if the deserialized object is not an EPayMakePaymentResult, and
            ' passes Nothing through unchanged.
            Return CType(results(0),EPayMakePaymentResult)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState, so the completed event cannot
        ''' tell this call apart from other stateless calls.
        ''' </summary>
        Public Overloads Sub MakePaymentAsync(ByVal request As EPayMakePaymentRequest)
            Me.MakePaymentAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState travels unchanged to the completed event's UserState and is the key
        ''' CancelAsync uses to find this call.
        ''' </summary>
        Public Overloads Sub MakePaymentAsync(ByVal request As EPayMakePaymentRequest, ByVal userState As Object)
            ' Built once and then reused, so repeated async calls share one callback instead of
            ' creating a new delegate each time.
            If (Me.MakePaymentOperationCompleted Is Nothing) Then
                Me.MakePaymentOperationCompleted = AddressOf Me.OnMakePaymentOperationCompleted
            End If
            ' Returns at once. The request is sent in the background, and the cached callback runs
            ' when a response, an error or a cancellation arrives.
            Me.InvokeAsync("MakePayment", New Object() {request}, Me.MakePaymentOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs that InvokeAsync produces, typed as Object because
        ''' SendOrPostCallback takes an Object.
        ''' </summary>
        Private Sub OnMakePaymentOperationCompleted(ByVal arg As Object)
            ' MakePaymentCompletedEvent is the hidden backing field VB creates for the event. When
            ' no handler is attached, the outcome is dropped without notice, including any Error.
            If (Not (Me.MakePaymentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies Results, Error, Cancelled and UserState into the operation-specific
                ' argument type. Results is passed as the whole array, and picking the result out
                ' of it is left to that type.
                RaiseEvent MakePaymentCompleted(Me, New MakePaymentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking call for the PaymentStatus action, with the same wrapped literal shape as
        ''' MakePayment. It sends an EPayPaymentStatusRequest and expects an EPayPaymentStatusResult
        ''' back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://govconnect.com/epay/PaymentStatus", RequestNamespace:="http://govconnect.com/epay", ResponseNamespace:="http://govconnect.com/epay", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PaymentStatus(ByVal request As EPayPaymentStatusRequest) As EPayPaymentStatusResult
            Dim results() As Object = Me.Invoke("PaymentStatus", New Object() {request})
            Return CType(results(0),EPayPaymentStatusResult)
        End Function
        
        Public Overloads Sub PaymentStatusAsync(ByVal request As EPayPaymentStatusRequest)
            Me.PaymentStatusAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Concurrent calls started here share the one cached callback. Each completion still
        ''' raises PaymentStatusCompleted once, and the calls are told apart only by UserState.
        ''' </summary>
        Public Overloads Sub PaymentStatusAsync(ByVal request As EPayPaymentStatusRequest, ByVal userState As Object)
            If (Me.PaymentStatusOperationCompleted Is Nothing) Then
                Me.PaymentStatusOperationCompleted = AddressOf Me.OnPaymentStatusOperationCompleted
            End If
            Me.InvokeAsync("PaymentStatus", New Object() {request}, Me.PaymentStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnPaymentStatusOperationCompleted(ByVal arg As Object)
            ' The event field is read at completion time, so handlers attached after the call
            ' started but before it finished still receive the outcome.
            If (Not (Me.PaymentStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PaymentStatusCompleted(Me, New PaymentStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Remote operation for the CancelPayment action. It is unrelated to CancelAsync further
        ''' down, which only abandons a pending local async call and sends no message to the
        ''' service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://govconnect.com/epay/CancelPayment", RequestNamespace:="http://govconnect.com/epay", ResponseNamespace:="http://govconnect.com/epay", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelPayment(ByVal request As EPayCancelPaymentRequest) As EPayCancelPaymentResult
            Dim results() As Object = Me.Invoke("CancelPayment", New Object() {request})
            Return CType(results(0),EPayCancelPaymentResult)
        End Function
        
        Public Overloads Sub CancelPaymentAsync(ByVal request As EPayCancelPaymentRequest)
            Me.CancelPaymentAsync(request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Both async entry points for CancelPayment end here, and only this overload takes a
        ''' userState.
        ''' </summary>
        Public Overloads Sub CancelPaymentAsync(ByVal request As EPayCancelPaymentRequest, ByVal userState As Object)
            If (Me.CancelPaymentOperationCompleted Is Nothing) Then
                Me.CancelPaymentOperationCompleted = AddressOf Me.OnCancelPaymentOperationCompleted
            End If
            Me.InvokeAsync("CancelPayment", New Object() {request}, Me.CancelPaymentOperationCompleted, userState)
        End Sub
        
        Private Sub OnCancelPaymentOperationCompleted(ByVal arg As Object)
            If (Not (Me.CancelPaymentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled here means the local async call was abandoned through CancelAsync, not
                ' that a payment was cancelled. CancelPaymentCompleted fires in either case.
                RaiseEvent CancelPaymentCompleted(Me, New CancelPaymentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking call for the CalculateConvenienceFee action. This class does no calculation
        ''' itself: whatever the service computes comes back in the
        ''' EPayCalculateConvenienceFeeResult.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://govconnect.com/epay/CalculateConvenienceFee", RequestNamespace:="http://govconnect.com/epay", ResponseNamespace:="http://govconnect.com/epay", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CalculateConvenienceFee(ByVal request As EPayCalculateConvenienceFeeRequest) As EPayCalculateConvenienceFeeResult
            Dim results() As Object = Me.Invoke("CalculateConvenienceFee", New Object() {request})
            Return CType(results(0),EPayCalculateConvenienceFeeResult)
        End Function
        
        Public Overloads Sub CalculateConvenienceFeeAsync(ByVal request As EPayCalculateConvenienceFeeRequest)
            Me.CalculateConvenienceFeeAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub CalculateConvenienceFeeAsync(ByVal request As EPayCalculateConvenienceFeeRequest, ByVal userState As Object)
            If (Me.CalculateConvenienceFeeOperationCompleted Is Nothing) Then
                Me.CalculateConvenienceFeeOperationCompleted = AddressOf Me.OnCalculateConvenienceFeeOperationCompleted
            End If
            ' The operation name string selects which SOAP method InvokeAsync sends, through the
            ' same reflection lookup as the blocking call, so it must stay in step with that
            ' method's name.
            Me.InvokeAsync("CalculateConvenienceFee", New Object() {request}, Me.CalculateConvenienceFeeOperationCompleted, userState)
        End Sub
        
        Private Sub OnCalculateConvenienceFeeOperationCompleted(ByVal arg As Object)
            If (Not (Me.CalculateConvenienceFeeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error carries any exception from sending or deserializing, such as a
                ' SoapException for a fault, and Cancelled is True after CancelAsync. Handlers
                ' should check both before using the results.
                RaiseEvent CalculateConvenienceFeeCompleted(Me, New CalculateConvenienceFeeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking call for the RegistrationCRD action. The calling thread waits for the full HTTP
        ''' round trip, bounded by the Timeout property inherited from the base class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://govconnect.com/epay/RegistrationCRD", RequestNamespace:="http://govconnect.com/epay", ResponseNamespace:="http://govconnect.com/epay", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RegistrationCRD(ByVal request As EPayRegistrationCRDRequest) As EPayRegistrationCRDResult
            Dim results() As Object = Me.Invoke("RegistrationCRD", New Object() {request})
            Return CType(results(0),EPayRegistrationCRDResult)
        End Function
        
        Public Overloads Sub RegistrationCRDAsync(ByVal request As EPayRegistrationCRDRequest)
            Me.RegistrationCRDAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub RegistrationCRDAsync(ByVal request As EPayRegistrationCRDRequest, ByVal userState As Object)
            If (Me.RegistrationCRDOperationCompleted Is Nothing) Then
                Me.RegistrationCRDOperationCompleted = AddressOf Me.OnRegistrationCRDOperationCompleted
            End If
            ' The request is wrapped in a one-element array to match the single parameter of the
            ' blocking RegistrationCRD method, from which the base class reads the SOAP shape.
            Me.InvokeAsync("RegistrationCRD", New Object() {request}, Me.RegistrationCRDOperationCompleted, userState)
        End Sub
        
        Private Sub OnRegistrationCRDOperationCompleted(ByVal arg As Object)
            If (Not (Me.RegistrationCRDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the context captured at the start of the call, so a handler that
                ' updates UI state needs no extra marshalling there.
                RaiseEvent RegistrationCRDCompleted(Me, New RegistrationCRDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking call for the RegistrationInquiry action. Its request and result types belong to
        ''' this operation alone and are not shared with the lookup calls below.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://govconnect.com/epay/RegistrationInquiry", RequestNamespace:="http://govconnect.com/epay", ResponseNamespace:="http://govconnect.com/epay", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RegistrationInquiry(ByVal request As EPayRegistrationInquiryRequest) As EPayRegistrationInquiryResult
            Dim results() As Object = Me.Invoke("RegistrationInquiry", New Object() {request})
            Return CType(results(0),EPayRegistrationInquiryResult)
        End Function
        
        Public Overloads Sub RegistrationInquiryAsync(ByVal request As EPayRegistrationInquiryRequest)
            Me.RegistrationInquiryAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub RegistrationInquiryAsync(ByVal request As EPayRegistrationInquiryRequest, ByVal userState As Object)
            If (Me.RegistrationInquiryOperationCompleted Is Nothing) Then
                Me.RegistrationInquiryOperationCompleted = AddressOf Me.OnRegistrationInquiryOperationCompleted
            End If
            ' Same launch pattern as the other operations; the cached RegistrationInquiry callback
            ' is created on the first async call only.
            Me.InvokeAsync("RegistrationInquiry", New Object() {request}, Me.RegistrationInquiryOperationCompleted, userState)
        End Sub
        
        Private Sub OnRegistrationInquiryOperationCompleted(ByVal arg As Object)
            If (Not (Me.RegistrationInquiryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RegistrationInquiryCompleted(Me, New RegistrationInquiryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking call for the RegistrationLookup action. RegistrationLookupFS below is a
        ''' separate action with its own request and result types, so the two are not
        ''' interchangeable.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://govconnect.com/epay/RegistrationLookup", RequestNamespace:="http://govconnect.com/epay", ResponseNamespace:="http://govconnect.com/epay", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RegistrationLookup(ByVal request As EPayRegistrationLookupRequest) As EPayRegistrationLookupResult
            Dim results() As Object = Me.Invoke("RegistrationLookup", New Object() {request})
            Return CType(results(0),EPayRegistrationLookupResult)
        End Function
        
        Public Overloads Sub RegistrationLookupAsync(ByVal request As EPayRegistrationLookupRequest)
            Me.RegistrationLookupAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub RegistrationLookupAsync(ByVal request As EPayRegistrationLookupRequest, ByVal userState As Object)
            If (Me.RegistrationLookupOperationCompleted Is Nothing) Then
                Me.RegistrationLookupOperationCompleted = AddressOf Me.OnRegistrationLookupOperationCompleted
            End If
            ' Results of overlapping lookups arrive in completion order, not start order, so
            ' UserState is the only link back to a given request.
            Me.InvokeAsync("RegistrationLookup", New Object() {request}, Me.RegistrationLookupOperationCompleted, userState)
        End Sub
        
        Private Sub OnRegistrationLookupOperationCompleted(ByVal arg As Object)
            If (Not (Me.RegistrationLookupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RegistrationLookupCompleted(Me, New RegistrationLookupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking call for the RegistrationLookupFS action, sending
        ''' EPayRegistrationLookupFSRequest and returning EPayRegistrationLookupFSResult.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://govconnect.com/epay/RegistrationLookupFS", RequestNamespace:="http://govconnect.com/epay", ResponseNamespace:="http://govconnect.com/epay", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RegistrationLookupFS(ByVal request As EPayRegistrationLookupFSRequest) As EPayRegistrationLookupFSResult
            Dim results() As Object = Me.Invoke("RegistrationLookupFS", New Object() {request})
            Return CType(results(0),EPayRegistrationLookupFSResult)
        End Function
        
        Public Overloads Sub RegistrationLookupFSAsync(ByVal request As EPayRegistrationLookupFSRequest)
            Me.RegistrationLookupFSAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub RegistrationLookupFSAsync(ByVal request As EPayRegistrationLookupFSRequest, ByVal userState As Object)
            If (Me.RegistrationLookupFSOperationCompleted Is Nothing) Then
                Me.RegistrationLookupFSOperationCompleted = AddressOf Me.OnRegistrationLookupFSOperationCompleted
            End If
            Me.InvokeAsync("RegistrationLookupFS", New Object() {request}, Me.RegistrationLookupFSOperationCompleted, userState)
        End Sub
        
        Private Sub OnRegistrationLookupFSOperationCompleted(ByVal arg As Object)
            If (Not (Me.RegistrationLookupFSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the base completion data unchanged. Any interpretation of the FS result
                ' happens in RegistrationLookupFSCompletedEventArgs or in the handler.
                RaiseEvent RegistrationLookupFSCompleted(Me, New RegistrationLookupFSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking call for the RecurringPaymentCRD action, with its own request and result pair
        ''' distinct from the RegistrationCRD operation above.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://govconnect.com/epay/RecurringPaymentCRD", RequestNamespace:="http://govconnect.com/epay", ResponseNamespace:="http://govconnect.com/epay", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecurringPaymentCRD(ByVal request As EPayRecurringPaymentCRDRequest) As EPayRecurringPaymentCRDResult
            Dim results() As Object = Me.Invoke("RecurringPaymentCRD", New Object() {request})
            Return CType(results(0),EPayRecurringPaymentCRDResult)
        End Function
        
        Public Overloads Sub RecurringPaymentCRDAsync(ByVal request As EPayRecurringPaymentCRDRequest)
            Me.RecurringPaymentCRDAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub RecurringPaymentCRDAsync(ByVal request As EPayRecurringPaymentCRDRequest, ByVal userState As Object)
            If (Me.RecurringPaymentCRDOperationCompleted Is Nothing) Then
                Me.RecurringPaymentCRDOperationCompleted = AddressOf Me.OnRecurringPaymentCRDOperationCompleted
            End If
            ' Starts the RecurringPaymentCRD call in the background; a failure surfaces only
            ' through the Error of the completed event, never as an exception here.
            Me.InvokeAsync("RecurringPaymentCRD", New Object() {request}, Me.RecurringPaymentCRDOperationCompleted, userState)
        End Sub
        
        Private Sub OnRecurringPaymentCRDOperationCompleted(ByVal arg As Object)
            If (Not (Me.RecurringPaymentCRDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RecurringPaymentCRDCompleted(Me, New RecurringPaymentCRDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking call for the RecurringPaymentInquiry action, returning
        ''' EPayRecurringPaymentInquiryResult from the first reply element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://govconnect.com/epay/RecurringPaymentInquiry", RequestNamespace:="http://govconnect.com/epay", ResponseNamespace:="http://govconnect.com/epay", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecurringPaymentInquiry(ByVal request As EPayRecurringPaymentInquiryRequest) As EPayRecurringPaymentInquiryResult
            Dim results() As Object = Me.Invoke("RecurringPaymentInquiry", New Object() {request})
            Return CType(results(0),EPayRecurringPaymentInquiryResult)
        End Function
        
        Public Overloads Sub RecurringPaymentInquiryAsync(ByVal request As EPayRecurringPaymentInquiryRequest)
            Me.RecurringPaymentInquiryAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub RecurringPaymentInquiryAsync(ByVal request As EPayRecurringPaymentInquiryRequest, ByVal userState As Object)
            If (Me.RecurringPaymentInquiryOperationCompleted Is Nothing) Then
                Me.RecurringPaymentInquiryOperationCompleted = AddressOf Me.OnRecurringPaymentInquiryOperationCompleted
            End If
            Me.InvokeAsync("RecurringPaymentInquiry", New Object() {request}, Me.RecurringPaymentInquiryOperationCompleted, userState)
        End Sub
        
        Private Sub OnRecurringPaymentInquiryOperationCompleted(ByVal arg As Object)
            If (Not (Me.RecurringPaymentInquiryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' When no handler is attached to RecurringPaymentInquiryCompleted, the check above
                ' skips this, and the reply of an async inquiry is lost.
                RaiseEvent RecurringPaymentInquiryCompleted(Me, New RecurringPaymentInquiryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking call for the PINlessDebitCheck action. It sends the
        ''' EPayPINlessDebitCheckRequest as is; no field is checked or altered before sending.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://govconnect.com/epay/PINlessDebitCheck", RequestNamespace:="http://govconnect.com/epay", ResponseNamespace:="http://govconnect.com/epay", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PINlessDebitCheck(ByVal request As EPayPINlessDebitCheckRequest) As EPayPINlessDebitCheckResult
            Dim results() As Object = Me.Invoke("PINlessDebitCheck", New Object() {request})
            Return CType(results(0),EPayPINlessDebitCheckResult)
        End Function
        
        Public Overloads Sub PINlessDebitCheckAsync(ByVal request As EPayPINlessDebitCheckRequest)
            Me.PINlessDebitCheckAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub PINlessDebitCheckAsync(ByVal request As EPayPINlessDebitCheckRequest, ByVal userState As Object)
            If (Me.PINlessDebitCheckOperationCompleted Is Nothing) Then
                Me.PINlessDebitCheckOperationCompleted = AddressOf Me.OnPINlessDebitCheckOperationCompleted
            End If
            ' Every async start passes the same cached PINlessDebitCheck callback, so there is
            ' exactly one completion path for this operation.
            Me.InvokeAsync("PINlessDebitCheck", New Object() {request}, Me.PINlessDebitCheckOperationCompleted, userState)
        End Sub
        
        Private Sub OnPINlessDebitCheckOperationCompleted(ByVal arg As Object)
            If (Not (Me.PINlessDebitCheckCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PINlessDebitCheckCompleted(Me, New PINlessDebitCheckCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking call for the SettlePayment action. If the call throws on a transport error
        ''' after the request was sent, this class cannot tell whether the service processed it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://govconnect.com/epay/SettlePayment", RequestNamespace:="http://govconnect.com/epay", ResponseNamespace:="http://govconnect.com/epay", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SettlePayment(ByVal request As EPaySettlePaymentRequest) As EPaySettlePaymentResult
            Dim results() As Object = Me.Invoke("SettlePayment", New Object() {request})
            Return CType(results(0),EPaySettlePaymentResult)
        End Function
        
        Public Overloads Sub SettlePaymentAsync(ByVal request As EPaySettlePaymentRequest)
            Me.SettlePaymentAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub SettlePaymentAsync(ByVal request As EPaySettlePaymentRequest, ByVal userState As Object)
            If (Me.SettlePaymentOperationCompleted Is Nothing) Then
                Me.SettlePaymentOperationCompleted = AddressOf Me.OnSettlePaymentOperationCompleted
            End If
            ' Launches SettlePayment in the background; the outcome is known only once
            ' SettlePaymentCompleted reports it.
            Me.InvokeAsync("SettlePayment", New Object() {request}, Me.SettlePaymentOperationCompleted, userState)
        End Sub
        
        Private Sub OnSettlePaymentOperationCompleted(ByVal arg As Object)
            If (Not (Me.SettlePaymentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SettlePaymentCompleted(Me, New SettlePaymentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking call for the RetrievePayments action. RetrievePaymentsEx takes the same
        ''' EPayRetrievePaymentsRequest type but names a different action and returns
        ''' EPayRetrievePaymentsResultEx, so one request object can be sent to either.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://govconnect.com/epay/RetrievePayments", RequestNamespace:="http://govconnect.com/epay", ResponseNamespace:="http://govconnect.com/epay", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrievePayments(ByVal request As EPayRetrievePaymentsRequest) As EPayRetrievePaymentsResult
            Dim results() As Object = Me.Invoke("RetrievePayments", New Object() {request})
            Return CType(results(0),EPayRetrievePaymentsResult)
        End Function
        
        Public Overloads Sub RetrievePaymentsAsync(ByVal request As EPayRetrievePaymentsRequest)
            Me.RetrievePaymentsAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub RetrievePaymentsAsync(ByVal request As EPayRetrievePaymentsRequest, ByVal userState As Object)
            If (Me.RetrievePaymentsOperationCompleted Is Nothing) Then
                Me.RetrievePaymentsOperationCompleted = AddressOf Me.OnRetrievePaymentsOperationCompleted
            End If
            Me.InvokeAsync("RetrievePayments", New Object() {request}, Me.RetrievePaymentsOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrievePaymentsOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrievePaymentsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RetrievePaymentsCompleted(Me, New RetrievePaymentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking call for the RetrievePaymentsEx action. Only the action and the result type
        ''' differ from RetrievePayments.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://govconnect.com/epay/RetrievePaymentsEx", RequestNamespace:="http://govconnect.com/epay", ResponseNamespace:="http://govconnect.com/epay", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrievePaymentsEx(ByVal request As EPayRetrievePaymentsRequest) As EPayRetrievePaymentsResultEx
            Dim results() As Object = Me.Invoke("RetrievePaymentsEx", New Object() {request})
            Return CType(results(0),EPayRetrievePaymentsResultEx)
        End Function
        
        Public Overloads Sub RetrievePaymentsExAsync(ByVal request As EPayRetrievePaymentsRequest)
            Me.RetrievePaymentsExAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub RetrievePaymentsExAsync(ByVal request As EPayRetrievePaymentsRequest, ByVal userState As Object)
            If (Me.RetrievePaymentsExOperationCompleted Is Nothing) Then
                Me.RetrievePaymentsExOperationCompleted = AddressOf Me.OnRetrievePaymentsExOperationCompleted
            End If
            ' Keeps its own callback and event, separate from RetrievePayments, so handlers for
            ' one retrieval variant never see results of the other.
            Me.InvokeAsync("RetrievePaymentsEx", New Object() {request}, Me.RetrievePaymentsExOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrievePaymentsExOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrievePaymentsExCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RetrievePaymentsExCompleted(Me, New RetrievePaymentsExCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking call for the RetrievePaymentsFS action. Unlike the other two retrieval calls it
        ''' takes its own request type, EPayRetrievePaymentsRequestFS, and returns
        ''' EPayRetrievePaymentsResultFS.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://govconnect.com/epay/RetrievePaymentsFS", RequestNamespace:="http://govconnect.com/epay", ResponseNamespace:="http://govconnect.com/epay", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrievePaymentsFS(ByVal request As EPayRetrievePaymentsRequestFS) As EPayRetrievePaymentsResultFS
            Dim results() As Object = Me.Invoke("RetrievePaymentsFS", New Object() {request})
            Return CType(results(0),EPayRetrievePaymentsResultFS)
        End Function
        
        Public Overloads Sub RetrievePaymentsFSAsync(ByVal request As EPayRetrievePaymentsRequestFS)
            Me.RetrievePaymentsFSAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub RetrievePaymentsFSAsync(ByVal request As EPayRetrievePaymentsRequestFS, ByVal userState As Object)
            If (Me.RetrievePaymentsFSOperationCompleted Is Nothing) Then
                Me.RetrievePaymentsFSOperationCompleted = AddressOf Me.OnRetrievePaymentsFSOperationCompleted
            End If
            Me.InvokeAsync("RetrievePaymentsFS", New Object() {request}, Me.RetrievePaymentsFSOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrievePaymentsFSOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrievePaymentsFSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RetrievePaymentsFSCompleted(Me, New RetrievePaymentsFSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking call for the RetrieveSchedules action, returning EPayRetrieveSchedulesResult
        ''' from the first reply element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://govconnect.com/epay/RetrieveSchedules", RequestNamespace:="http://govconnect.com/epay", ResponseNamespace:="http://govconnect.com/epay", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveSchedules(ByVal request As EPayRetrieveSchedulesRequest) As EPayRetrieveSchedulesResult
            Dim results() As Object = Me.Invoke("RetrieveSchedules", New Object() {request})
            Return CType(results(0),EPayRetrieveSchedulesResult)
        End Function
        
        Public Overloads Sub RetrieveSchedulesAsync(ByVal request As EPayRetrieveSchedulesRequest)
            Me.RetrieveSchedulesAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub RetrieveSchedulesAsync(ByVal request As EPayRetrieveSchedulesRequest, ByVal userState As Object)
            If (Me.RetrieveSchedulesOperationCompleted Is Nothing) Then
                Me.RetrieveSchedulesOperationCompleted = AddressOf Me.OnRetrieveSchedulesOperationCompleted
            End If
            Me.InvokeAsync("RetrieveSchedules", New Object() {request}, Me.RetrieveSchedulesOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveSchedulesOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetrieveSchedulesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As with every operation, Error and Cancelled pass through as the base class
                ' reported them, and Results is handed over without any check.
                RaiseEvent RetrieveSchedulesCompleted(Me, New RetrieveSchedulesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Abandons the pending async call started with this userState by aborting its local web
        ''' request. That operation's completion handler still runs with Cancelled set to True. No
        ''' message reaches the service, so a request it already received is not undone. Because
        ''' this only forwards to the base method, calling it through a base-typed reference behaves
        ''' the same.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or the String.Empty instance counts as not local.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed string makes the Uri constructor throw UriFormatException,
            ' which then escapes from the Url setter or the constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
