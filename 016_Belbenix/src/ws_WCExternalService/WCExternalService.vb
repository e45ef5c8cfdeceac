' Exposes a remote SOAP service as a client object: every remote operation gets a blocking method,
' a Begin/End pair and an event-based Async method that finishes through a private completion
' handler raising a matching Completed event. All three paths hand an argument array to the
' SoapHttpClientProtocol base (Invoke, BeginInvoke/EndInvoke, InvokeAsync), which sends a
' document/literal wrapped request and returns the reply's values as an object array whose element
' 0 is cast to the operation's result type. The endpoint is read from
' WC_ApplicationManager.ApplicationInstance when the object is built. The shadowed Url and
' UseDefaultCredentials properties share one flag, so default credentials switched on
' automatically for a localhost endpoint are switched off again when the URL moves to a non-local
' host, unless a caller set them. Each operation also keeps its own completion-delegate field,
' created on the first Async call and reused afterwards.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports BelreNo

Namespace ws_WCExternalService

    ''' <summary>
    ''' The binding name ties this proxy to one SOAP binding of the service; DebuggerStepThrough
    ''' makes the debugger step over these members, and the "code" designer category keeps the
    ''' designer from opening the class as a visual component.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WCExternalServiceSoap", [Namespace]:="http://www.syvatix.com/")>  _
    Public Class WCExternalService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Completion callback handed to InvokeAsync for Encrypt; it stays Nothing until the first
        ''' EncryptAsync call, which binds it to OnEncryptOperationCompleted so later calls reuse
        ''' the same delegate. Every operation in this class has a field like this one, filled the
        ''' same way by its own Async method.
        ''' </summary>
        Private EncryptOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Callback for DecryptAsync, filled lazily with OnDecryptOperationCompleted exactly as the
        ''' Encrypt field is.
        ''' </summary>
        Private DecryptOperationCompleted As System.Threading.SendOrPostCallback

        Private RecordReferralOperationCompleted As System.Threading.SendOrPostCallback

        Private GetSystemReferralTypesOperationCompleted As System.Threading.SendOrPostCallback

        Private GetProfileIDFromPortalLoginOperationCompleted As System.Threading.SendOrPostCallback

        Private UpdateInvoiceTrackingInformationOperationCompleted As System.Threading.SendOrPostCallback

        Private CreateProspectsOperationCompleted As System.Threading.SendOrPostCallback

        Private CreateMembersOperationCompleted As System.Threading.SendOrPostCallback

        Private CreateProfilesOperationCompleted As System.Threading.SendOrPostCallback

        Private UpdateProspectsOperationCompleted As System.Threading.SendOrPostCallback

        Private UpdateProspectsWithoutUpdatingUsernameAndPasswordFieldsOperationCompleted As System.Threading.SendOrPostCallback

        Private UpdateMembersOperationCompleted As System.Threading.SendOrPostCallback

        Private UpdateMembersWithoutUpdatingUsernameAndPasswordFieldsOperationCompleted As System.Threading.SendOrPostCallback

        Private UpdateProfilesOperationCompleted As System.Threading.SendOrPostCallback

        Private UpdateProfilesWithoutUpdatingUsernameAndPasswordFieldsOperationCompleted As System.Threading.SendOrPostCallback

        Private GetProfileByUsernameAndPasswordOperationCompleted As System.Threading.SendOrPostCallback

        Private GetProfileByEncryptedProfileIDOperationCompleted As System.Threading.SendOrPostCallback

        Private GetProfileByProfileIDOperationCompleted As System.Threading.SendOrPostCallback

        Private UpdateUsernameAndPasswordOperationCompleted As System.Threading.SendOrPostCallback

        Private GetProfileDistrictsOperationCompleted As System.Threading.SendOrPostCallback

        Private GetProfileOfficialsOperationCompleted As System.Threading.SendOrPostCallback

        Private CreateProfileRelationshipsOperationCompleted As System.Threading.SendOrPostCallback

        Private GetProfileRelationTypesOperationCompleted As System.Threading.SendOrPostCallback

        Private GetAffiliationCodesOperationCompleted As System.Threading.SendOrPostCallback

        Private GetProfileAffiliationCodesOperationCompleted As System.Threading.SendOrPostCallback

        Private CreateProfileAffCodesOperationCompleted As System.Threading.SendOrPostCallback

        Private UpdateProfileAffCodesOperationCompleted As System.Threading.SendOrPostCallback

        Private GetProfileEventSignUpsOperationCompleted As System.Threading.SendOrPostCallback

        Private GetEventsAndEventItemsOperationCompleted As System.Threading.SendOrPostCallback

        Private GetEventsOperationCompleted As System.Threading.SendOrPostCallback

        Private GetProfileNAByUsernameAndPasswordOperationCompleted As System.Threading.SendOrPostCallback

        Private GetProfileNAByEncryptedProfileIDOperationCompleted As System.Threading.SendOrPostCallback

        Private GetProfileNAByProfileIDOperationCompleted As System.Threading.SendOrPostCallback

        Private GetProfileIDsByUserNameOperationCompleted As System.Threading.SendOrPostCallback

        Private GetRelatedProfileListOperationCompleted As System.Threading.SendOrPostCallback

        Private GetBannerAdsOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' True when the UseDefaultCredentials value must survive changes of Url. The constructor
        ''' sets it True for a non-local endpoint, and every assignment through the shadowed
        ''' UseDefaultCredentials sets it True; it is False only after the constructor has switched
        ''' credentials on automatically for a localhost endpoint.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        ''' <summary>
        ''' Reads the endpoint from WC_ApplicationManager.ApplicationInstance and then decides
        ''' whether default credentials start switched on; nothing else is configured here, so
        ''' timeouts and proxies keep the base class defaults.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' The assignment runs the shadowed Url setter; the base URL holds no address yet, so
            ' IsLocalFileSystemWebService returns False for it and the setter only stores the new
            ' value.
            Me.Url = WC_ApplicationManager.ApplicationInstance.QuadaTix_ws_WCExternalService_WCExternalService
            ' A localhost endpoint on port 1024 or above counts as local; for example port 8080 on
            ' localhost qualifies, while port 80 on localhost or any other host name does not.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This write goes through the shadowed setter, which marks the flag True; the next
                ' line must come after it and reset the flag to False, otherwise the automatic
                ' choice would be treated as a caller's choice and never undone.
                Me.UseDefaultCredentials = true
                ' False marks the credentials as switched on automatically, which lets the Url
                ' setter switch them off when the endpoint later moves to a non-local host.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the base default stays in place and the flag is set
                ' True, so later changes of Url leave UseDefaultCredentials alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' Hides the base Url so assignments made through this type run the credential check first;
        ''' since Shadows does not override, code holding the object as a base-class reference sets
        ''' the base property directly and skips the check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Credentials are switched off only when all three tests hold: the current URL is
                ' local, the flag shows they were set automatically, and the new URL is not local.
                ' Moving from localhost port 8080 to a remote host clears them; moving to
                ' localhost port 9000 keeps them; after any caller assignment of
                ' UseDefaultCredentials nothing here changes them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False rather than being
                    ' marked explicit by the shadowed setter.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new value is stored only after the test, because the test needs the old URL
                ' still held by the base class.
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Hides the base property so any assignment made through this type is remembered as the
        ''' caller's own choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Stores the value on the base class, which uses it when the request is sent.
                MyBase.UseDefaultCredentials = value
                ' Once set here, even to the value already held, the flag stays True and the Url
                ' setter never touches the credentials again.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' Raised when an EncryptAsync call finishes, whether it succeeded, failed or was
        ''' cancelled; the blocking and Begin/End paths never raise it. The completion handler
        ''' checks the event's backing delegate first, so with no handler attached nothing is built
        ''' or raised.
        ''' </summary>
        Public Event EncryptCompleted As EncryptCompletedEventHandler

        ''' <summary>
        ''' Raised only for DecryptAsync calls, after the reply, an error or a cancellation.
        ''' </summary>
        Public Event DecryptCompleted As DecryptCompletedEventHandler

        ''' <summary>
        ''' Raised only for RecordReferralAsync calls; handlers read the Boolean outcome or the
        ''' error from the event arguments.
        ''' </summary>
        Public Event RecordReferralCompleted As RecordReferralCompletedEventHandler

        Public Event GetSystemReferralTypesCompleted As GetSystemReferralTypesCompletedEventHandler

        Public Event GetProfileIDFromPortalLoginCompleted As GetProfileIDFromPortalLoginCompletedEventHandler

        Public Event UpdateInvoiceTrackingInformationCompleted As UpdateInvoiceTrackingInformationCompletedEventHandler

        Public Event CreateProspectsCompleted As CreateProspectsCompletedEventHandler

        Public Event CreateMembersCompleted As CreateMembersCompletedEventHandler

        Public Event CreateProfilesCompleted As CreateProfilesCompletedEventHandler

        Public Event UpdateProspectsCompleted As UpdateProspectsCompletedEventHandler

        Public Event UpdateProspectsWithoutUpdatingUsernameAndPasswordFieldsCompleted As UpdateProspectsWithoutUpdatingUsernameAndPasswordFieldsCompletedEventHandler

        Public Event UpdateMembersCompleted As UpdateMembersCompletedEventHandler

        Public Event UpdateMembersWithoutUpdatingUsernameAndPasswordFieldsCompleted As UpdateMembersWithoutUpdatingUsernameAndPasswordFieldsCompletedEventHandler

        Public Event UpdateProfilesCompleted As UpdateProfilesCompletedEventHandler

        Public Event UpdateProfilesWithoutUpdatingUsernameAndPasswordFieldsCompleted As UpdateProfilesWithoutUpdatingUsernameAndPasswordFieldsCompletedEventHandler

        ''' <summary>
        ''' Raised only for GetProfileByUsernameAndPasswordAsync calls once the profile lookup
        ''' finishes.
        ''' </summary>
        Public Event GetProfileByUsernameAndPasswordCompleted As GetProfileByUsernameAndPasswordCompletedEventHandler

        Public Event GetProfileByEncryptedProfileIDCompleted As GetProfileByEncryptedProfileIDCompletedEventHandler

        Public Event GetProfileByProfileIDCompleted As GetProfileByProfileIDCompletedEventHandler

        Public Event UpdateUsernameAndPasswordCompleted As UpdateUsernameAndPasswordCompletedEventHandler

        Public Event GetProfileDistrictsCompleted As GetProfileDistrictsCompletedEventHandler

        Public Event GetProfileOfficialsCompleted As GetProfileOfficialsCompletedEventHandler

        Public Event CreateProfileRelationshipsCompleted As CreateProfileRelationshipsCompletedEventHandler

        Public Event GetProfileRelationTypesCompleted As GetProfileRelationTypesCompletedEventHandler

        Public Event GetAffiliationCodesCompleted As GetAffiliationCodesCompletedEventHandler

        Public Event GetProfileAffiliationCodesCompleted As GetProfileAffiliationCodesCompletedEventHandler

        Public Event CreateProfileAffCodesCompleted As CreateProfileAffCodesCompletedEventHandler

        Public Event UpdateProfileAffCodesCompleted As UpdateProfileAffCodesCompletedEventHandler

        Public Event GetProfileEventSignUpsCompleted As GetProfileEventSignUpsCompletedEventHandler

        Public Event GetEventsAndEventItemsCompleted As GetEventsAndEventItemsCompletedEventHandler

        Public Event GetEventsCompleted As GetEventsCompletedEventHandler

        Public Event GetProfileNAByUsernameAndPasswordCompleted As GetProfileNAByUsernameAndPasswordCompletedEventHandler

        Public Event GetProfileNAByEncryptedProfileIDCompleted As GetProfileNAByEncryptedProfileIDCompletedEventHandler

        Public Event GetProfileNAByProfileIDCompleted As GetProfileNAByProfileIDCompletedEventHandler

        Public Event GetProfileIDsByUserNameCompleted As GetProfileIDsByUserNameCompletedEventHandler

        Public Event GetRelatedProfileListCompleted As GetRelatedProfileListCompletedEventHandler

        ''' <summary>
        ''' Raised only for GetBannerAdsAsync calls; like every Completed event here it carries the
        ''' request's userState back to the handler.
        ''' </summary>
        Public Event GetBannerAdsCompleted As GetBannerAdsCompletedEventHandler

        ''' <summary>
        ''' Sends the Encrypt operation with Username, PassKey and StringToEncrypt and blocks until
        ''' the reply arrives. The attribute fixes the SOAPAction header and the namespaces of the
        ''' request and response elements; in wrapped literal style each parameter name becomes an
        ''' XML element name, so renaming a parameter changes what the remote side receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/Encrypt", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Encrypt(ByVal Username As String, ByVal PassKey As String, ByVal StringToEncrypt As String) As String
            ' Invoke finds this method's description by the string "Encrypt", which must stay
            ' equal to the method name, pairs the array positions with the parameters in declared
            ' order, sends the request and returns the reply's values; SOAP faults and transport
            ' failures are thrown from here.
            Dim results() As Object = Me.Invoke("Encrypt", New Object() {Username, PassKey, StringToEncrypt})
            ' Element 0 of the result array is the operation's return value, here a String.
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Starts the same request without blocking; callback runs when the reply is in, asyncState
        ''' comes back on the returned IAsyncResult, and that IAsyncResult must later be passed to
        ''' EndEncrypt.
        ''' </summary>
        Public Function BeginEncrypt(ByVal Username As String, ByVal PassKey As String, ByVal StringToEncrypt As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Encrypt", New Object() {Username, PassKey, StringToEncrypt}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Finishes a BeginEncrypt call, waiting if the reply has not arrived; any fault or
        ''' transport error from the request is thrown here, not from BeginEncrypt.
        ''' </summary>
        Public Function EndEncrypt(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke hands back the same value array the blocking Invoke would have returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Overload without state: it forwards Nothing as userState, so handlers of
        ''' EncryptCompleted cannot tell concurrent calls of this form apart by UserState.
        ''' </summary>
        Public Overloads Sub EncryptAsync(ByVal Username As String, ByVal PassKey As String, ByVal StringToEncrypt As String)
            Me.EncryptAsync(Username, PassKey, StringToEncrypt, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form: returns at once and reports the outcome through EncryptCompleted
        ''' instead of a return value or an exception.
        ''' </summary>
        Public Overloads Sub EncryptAsync(ByVal Username As String, ByVal PassKey As String, ByVal StringToEncrypt As String, ByVal userState As Object)
            ' The callback delegate is built only on the first call and then kept in the field for
            ' reuse.
            If (Me.EncryptOperationCompleted Is Nothing) Then
                Me.EncryptOperationCompleted = AddressOf Me.OnEncryptOperationCompleted
            End If
            ' The base class records the pending call under userState, which is how CancelAsync
            ' later finds it, and when the call finishes it posts OnEncryptOperationCompleted
            ' through the synchronization context captured when the call started.
            Me.InvokeAsync("Encrypt", New Object() {Username, PassKey, StringToEncrypt}, Me.EncryptOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Receives the base class's completion notice and turns it into the typed EncryptCompleted
        ''' event.
        ''' </summary>
        Private Sub OnEncryptOperationCompleted(ByVal arg As Object)
            ' EncryptCompletedEvent is the delegate field Visual Basic keeps behind the
            ' EncryptCompleted event; when it is Nothing no handler is attached and the result is
            ' dropped.
            If (Not (Me.EncryptCompletedEvent) Is Nothing) Then
                ' InvokeAsync always passes an InvokeCompletedEventArgs to its callback, so this
                ' cast matches what the base class sends.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the typed arguments;
                ' when Error is set or Cancelled is True, Results should not be treated as a valid
                ' reply.
                RaiseEvent EncryptCompleted(Me, New EncryptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends the Decrypt operation with the same three strings as Encrypt; the third parameter
        ''' keeps the name StringToEncrypt, and because parameter names become element names that is
        ''' the element the request carries for decryption too.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/Decrypt", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Decrypt(ByVal Username As String, ByVal PassKey As String, ByVal StringToEncrypt As String) As String
            ' The array order follows the parameter list, and Invoke pairs positions with
            ' parameters, so reordering only one of them sends values under the wrong element
            ' names.
            Dim results() As Object = Me.Invoke("Decrypt", New Object() {Username, PassKey, StringToEncrypt})
            ' The string in element 0 is the operation's result.
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Non-blocking start of Decrypt; pair it with EndDecrypt on the returned IAsyncResult.
        ''' </summary>
        Public Function BeginDecrypt(ByVal Username As String, ByVal PassKey As String, ByVal StringToEncrypt As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Decrypt", New Object() {Username, PassKey, StringToEncrypt}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Waits for and unpacks a BeginDecrypt call; errors from the request surface here.
        ''' </summary>
        Public Function EndDecrypt(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Forwards Nothing as userState to the full overload below.
        ''' </summary>
        Public Overloads Sub DecryptAsync(ByVal Username As String, ByVal PassKey As String, ByVal StringToEncrypt As String)
            Me.DecryptAsync(Username, PassKey, StringToEncrypt, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based Decrypt; the outcome arrives through DecryptCompleted.
        ''' </summary>
        Public Overloads Sub DecryptAsync(ByVal Username As String, ByVal PassKey As String, ByVal StringToEncrypt As String, ByVal userState As Object)
            ' First use creates the callback; later calls reuse it.
            If (Me.DecryptOperationCompleted Is Nothing) Then
                Me.DecryptOperationCompleted = AddressOf Me.OnDecryptOperationCompleted
            End If
            ' Returns immediately; completion posts OnDecryptOperationCompleted through the
            ' captured synchronization context.
            Me.InvokeAsync("Decrypt", New Object() {Username, PassKey, StringToEncrypt}, Me.DecryptOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Wraps the base class's completion notice in DecryptCompletedEventArgs for subscribers.
        ''' </summary>
        Private Sub OnDecryptOperationCompleted(ByVal arg As Object)
            ' Skips all work when no DecryptCompleted handler is attached.
            If (Not (Me.DecryptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled travel with the results, so handlers check them before
                ' reading the value.
                RaiseEvent DecryptCompleted(Me, New DecryptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends RecordReferral with ten values and reports the Boolean the reply carries.
        ''' ReferralDate goes out as a date-time element, the Boolean and Integer values as their
        ''' XML forms, and nothing is checked here: zero IDs or an empty Notes string are sent
        ''' exactly as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/RecordReferral", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecordReferral(ByVal PassKey As String, ByVal ReferralType As String, ByVal ReferralDate As Date, ByVal Username As String, ByVal PageNameWithExtension As String, ByVal MembersOnlyReferral As Boolean, ByVal ProfileID As Integer, ByVal EventID As Integer, ByVal ListingID As Integer, ByVal Notes As String) As Boolean
            ' The ten values are boxed into the array in declared order; Invoke relies on that
            ' order to name each element, so a parameter added to the signature must also be added
            ' at the same position here.
            Dim results() As Object = Me.Invoke("RecordReferral", New Object() {PassKey, ReferralType, ReferralDate, Username, PageNameWithExtension, MembersOnlyReferral, ProfileID, EventID, ListingID, Notes})
            ' Unboxes element 0 to Boolean; the meaning of True or False is decided by the remote
            ' operation.
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' Same ten values plus callback and asyncState; the IAsyncResult returned must reach
        ''' EndRecordReferral.
        ''' </summary>
        Public Function BeginRecordReferral(ByVal PassKey As String, ByVal ReferralType As String, ByVal ReferralDate As Date, ByVal Username As String, ByVal PageNameWithExtension As String, ByVal MembersOnlyReferral As Boolean, ByVal ProfileID As Integer, ByVal EventID As Integer, ByVal ListingID As Integer, ByVal Notes As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecordReferral", New Object() {PassKey, ReferralType, ReferralDate, Username, PageNameWithExtension, MembersOnlyReferral, ProfileID, EventID, ListingID, Notes}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Completes BeginRecordReferral, rethrowing any failure of the request.
        ''' </summary>
        Public Function EndRecordReferral(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' Forwards all ten values and Nothing as userState.
        ''' </summary>
        Public Overloads Sub RecordReferralAsync(ByVal PassKey As String, ByVal ReferralType As String, ByVal ReferralDate As Date, ByVal Username As String, ByVal PageNameWithExtension As String, ByVal MembersOnlyReferral As Boolean, ByVal ProfileID As Integer, ByVal EventID As Integer, ByVal ListingID As Integer, ByVal Notes As String)
            Me.RecordReferralAsync(PassKey, ReferralType, ReferralDate, Username, PageNameWithExtension, MembersOnlyReferral, ProfileID, EventID, ListingID, Notes, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based RecordReferral; the Boolean arrives in RecordReferralCompleted.
        ''' </summary>
        Public Overloads Sub RecordReferralAsync(ByVal PassKey As String, ByVal ReferralType As String, ByVal ReferralDate As Date, ByVal Username As String, ByVal PageNameWithExtension As String, ByVal MembersOnlyReferral As Boolean, ByVal ProfileID As Integer, ByVal EventID As Integer, ByVal ListingID As Integer, ByVal Notes As String, ByVal userState As Object)
            ' Builds the shared callback on first use only.
            If (Me.RecordReferralOperationCompleted Is Nothing) Then
                Me.RecordReferralOperationCompleted = AddressOf Me.OnRecordReferralOperationCompleted
            End If
            ' Uses the same argument order as the blocking form, so both paths send identical
            ' requests for identical input.
            Me.InvokeAsync("RecordReferral", New Object() {PassKey, ReferralType, ReferralDate, Username, PageNameWithExtension, MembersOnlyReferral, ProfileID, EventID, ListingID, Notes}, Me.RecordReferralOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Turns the raw completion notice into RecordReferralCompletedEventArgs.
        ''' </summary>
        Private Sub OnRecordReferralOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when no RecordReferralCompleted handler exists.
            If (Not (Me.RecordReferralCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The userState given to RecordReferralAsync comes back here unchanged.
                RaiseEvent RecordReferralCompleted(Me, New RecordReferralCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Requests GetSystemReferralTypes with only the two credential strings and returns an
        ''' untyped System.Data.DataSet, so callers find tables and columns by name at run time.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetSystemReferralTypes", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSystemReferralTypes(ByVal Username As String, ByVal PassKey As String) As System.Data.DataSet
            ' Two-element array: Username then PassKey.
            Dim results() As Object = Me.Invoke("GetSystemReferralTypes", New Object() {Username, PassKey})
            ' Element 0 is cast to DataSet; what tables it holds is decided by the reply.
            Return CType(results(0),System.Data.DataSet)
        End Function

        ''' <summary>
        ''' Non-blocking form; finish with EndGetSystemReferralTypes.
        ''' </summary>
        Public Function BeginGetSystemReferralTypes(ByVal Username As String, ByVal PassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSystemReferralTypes", New Object() {Username, PassKey}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the DataSet once the reply is in, or throws the request's error.
        ''' </summary>
        Public Function EndGetSystemReferralTypes(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function

        ''' <summary>
        ''' Forwards Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetSystemReferralTypesAsync(ByVal Username As String, ByVal PassKey As String)
            Me.GetSystemReferralTypesAsync(Username, PassKey, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form; the DataSet arrives in GetSystemReferralTypesCompleted.
        ''' </summary>
        Public Overloads Sub GetSystemReferralTypesAsync(ByVal Username As String, ByVal PassKey As String, ByVal userState As Object)
            ' Callback is created once and reused.
            If (Me.GetSystemReferralTypesOperationCompleted Is Nothing) Then
                Me.GetSystemReferralTypesOperationCompleted = AddressOf Me.OnGetSystemReferralTypesOperationCompleted
            End If
            ' Same two arguments as the blocking form.
            Me.InvokeAsync("GetSystemReferralTypes", New Object() {Username, PassKey}, Me.GetSystemReferralTypesOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises GetSystemReferralTypesCompleted from the base class's completion notice.
        ''' </summary>
        Private Sub OnGetSystemReferralTypesOperationCompleted(ByVal arg As Object)
            ' Skipped when nobody subscribes.
            If (Not (Me.GetSystemReferralTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are passed through alongside the results.
                RaiseEvent GetSystemReferralTypesCompleted(Me, New GetSystemReferralTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends GetProfileIDFromPortalLogin with the service credentials first and the portal
        ''' login pair second, and returns an Integer; the two pairs sit side by side in the
        ''' signature, so swapping Username with WC_PortalUsername still compiles but sends the
        ''' wrong values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetProfileIDFromPortalLogin", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProfileIDFromPortalLogin(ByVal Username As String, ByVal PassKey As String, ByVal WC_PortalUsername As String, ByVal WC_PortalPassword As String) As Integer
            ' Four strings in declared order; the portal username and password travel as plain
            ' element values in the request body.
            Dim results() As Object = Me.Invoke("GetProfileIDFromPortalLogin", New Object() {Username, PassKey, WC_PortalUsername, WC_PortalPassword})
            ' Element 0 is unboxed to Integer; what a particular number such as zero signals is
            ' decided by the remote operation.
            Return CType(results(0),Integer)
        End Function

        ''' <summary>
        ''' Non-blocking form; pass the IAsyncResult to EndGetProfileIDFromPortalLogin.
        ''' </summary>
        Public Function BeginGetProfileIDFromPortalLogin(ByVal Username As String, ByVal PassKey As String, ByVal WC_PortalUsername As String, ByVal WC_PortalPassword As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetProfileIDFromPortalLogin", New Object() {Username, PassKey, WC_PortalUsername, WC_PortalPassword}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the Integer or throws the failure of the request.
        ''' </summary>
        Public Function EndGetProfileIDFromPortalLogin(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function

        ''' <summary>
        ''' Forwards the four strings and Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetProfileIDFromPortalLoginAsync(ByVal Username As String, ByVal PassKey As String, ByVal WC_PortalUsername As String, ByVal WC_PortalPassword As String)
            Me.GetProfileIDFromPortalLoginAsync(Username, PassKey, WC_PortalUsername, WC_PortalPassword, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form; the Integer arrives in GetProfileIDFromPortalLoginCompleted.
        ''' </summary>
        Public Overloads Sub GetProfileIDFromPortalLoginAsync(ByVal Username As String, ByVal PassKey As String, ByVal WC_PortalUsername As String, ByVal WC_PortalPassword As String, ByVal userState As Object)
            ' Creates the callback on the first call only.
            If (Me.GetProfileIDFromPortalLoginOperationCompleted Is Nothing) Then
                Me.GetProfileIDFromPortalLoginOperationCompleted = AddressOf Me.OnGetProfileIDFromPortalLoginOperationCompleted
            End If
            ' Same four arguments in the same order as the blocking form.
            Me.InvokeAsync("GetProfileIDFromPortalLogin", New Object() {Username, PassKey, WC_PortalUsername, WC_PortalPassword}, Me.GetProfileIDFromPortalLoginOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Builds GetProfileIDFromPortalLoginCompletedEventArgs from the completion notice.
        ''' </summary>
        Private Sub OnGetProfileIDFromPortalLoginOperationCompleted(ByVal arg As Object)
            ' No handler, no event.
            If (Not (Me.GetProfileIDFromPortalLoginCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers must check Error and Cancelled before using the Integer.
                RaiseEvent GetProfileIDFromPortalLoginCompleted(Me, New GetProfileIDFromPortalLoginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends UpdateInvoiceTrackingInformation with an Integer InvoiceNumber, a SentDate and two
        ''' strings, returning a Boolean; no value is checked here, so a zero invoice number or an
        ''' empty tracking string is sent as is.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/UpdateInvoiceTrackingInformation", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateInvoiceTrackingInformation(ByVal Username As String, ByVal PassKey As String, ByVal InvoiceNumber As Integer, ByVal SentDate As Date, ByVal TrackingNumber As String, ByVal SentBy As String) As Boolean
            ' Six values in declared order; SentDate is serialized as a date-time element.
            Dim results() As Object = Me.Invoke("UpdateInvoiceTrackingInformation", New Object() {Username, PassKey, InvoiceNumber, SentDate, TrackingNumber, SentBy})
            ' Element 0 is unboxed to Boolean.
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' Non-blocking form taking the same six values plus callback and state.
        ''' </summary>
        Public Function BeginUpdateInvoiceTrackingInformation(ByVal Username As String, ByVal PassKey As String, ByVal InvoiceNumber As Integer, ByVal SentDate As Date, ByVal TrackingNumber As String, ByVal SentBy As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UpdateInvoiceTrackingInformation", New Object() {Username, PassKey, InvoiceNumber, SentDate, TrackingNumber, SentBy}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Finishes the Begin call and returns its Boolean.
        ''' </summary>
        Public Function EndUpdateInvoiceTrackingInformation(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' Forwards the six values with Nothing as userState.
        ''' </summary>
        Public Overloads Sub UpdateInvoiceTrackingInformationAsync(ByVal Username As String, ByVal PassKey As String, ByVal InvoiceNumber As Integer, ByVal SentDate As Date, ByVal TrackingNumber As String, ByVal SentBy As String)
            Me.UpdateInvoiceTrackingInformationAsync(Username, PassKey, InvoiceNumber, SentDate, TrackingNumber, SentBy, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form reporting through UpdateInvoiceTrackingInformationCompleted.
        ''' </summary>
        Public Overloads Sub UpdateInvoiceTrackingInformationAsync(ByVal Username As String, ByVal PassKey As String, ByVal InvoiceNumber As Integer, ByVal SentDate As Date, ByVal TrackingNumber As String, ByVal SentBy As String, ByVal userState As Object)
            ' Lazy, one-time creation of the callback.
            If (Me.UpdateInvoiceTrackingInformationOperationCompleted Is Nothing) Then
                Me.UpdateInvoiceTrackingInformationOperationCompleted = AddressOf Me.OnUpdateInvoiceTrackingInformationOperationCompleted
            End If
            ' The argument list matches the blocking form position for position.
            Me.InvokeAsync("UpdateInvoiceTrackingInformation", New Object() {Username, PassKey, InvoiceNumber, SentDate, TrackingNumber, SentBy}, Me.UpdateInvoiceTrackingInformationOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Converts the completion notice into the typed event.
        ''' </summary>
        Private Sub OnUpdateInvoiceTrackingInformationOperationCompleted(ByVal arg As Object)
            ' Does nothing when no handler is attached.
            If (Not (Me.UpdateInvoiceTrackingInformationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is the object passed to UpdateInvoiceTrackingInformationAsync, if any.
                RaiseEvent UpdateInvoiceTrackingInformationCompleted(Me, New UpdateInvoiceTrackingInformationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends CreateProspects with a dsProfile instance as the third argument, serialized whole
        ''' into the request, and returns an Integer array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/CreateProspects", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateProspects(ByVal Username As String, ByVal PassKey As String, ByVal Prospects As dsProfile) As Integer()
            ' The dsProfile object is placed in the array as given; Invoke serializes its current
            ' content when the request is written.
            Dim results() As Object = Me.Invoke("CreateProspects", New Object() {Username, PassKey, Prospects})
            ' Element 0 is cast to an Integer array; how its entries line up with the submitted
            ' content is decided by the remote operation.
            Return CType(results(0),Integer())
        End Function

        ''' <summary>
        ''' Non-blocking form; the dsProfile is not serialized at this call but when the base class
        ''' writes the request.
        ''' </summary>
        Public Function BeginCreateProspects(ByVal Username As String, ByVal PassKey As String, ByVal Prospects As dsProfile, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CreateProspects", New Object() {Username, PassKey, Prospects}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the Integer array from the Begin call or throws its failure.
        ''' </summary>
        Public Function EndCreateProspects(ByVal asyncResult As System.IAsyncResult) As Integer()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer())
        End Function

        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub CreateProspectsAsync(ByVal Username As String, ByVal PassKey As String, ByVal Prospects As dsProfile)
            Me.CreateProspectsAsync(Username, PassKey, Prospects, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form; the Integer array arrives in CreateProspectsCompleted.
        ''' </summary>
        Public Overloads Sub CreateProspectsAsync(ByVal Username As String, ByVal PassKey As String, ByVal Prospects As dsProfile, ByVal userState As Object)
            ' Callback created once and kept.
            If (Me.CreateProspectsOperationCompleted Is Nothing) Then
                Me.CreateProspectsOperationCompleted = AddressOf Me.OnCreateProspectsOperationCompleted
            End If
            ' The dsProfile passed here is referenced by the pending call until it completes.
            Me.InvokeAsync("CreateProspects", New Object() {Username, PassKey, Prospects}, Me.CreateProspectsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises CreateProspectsCompleted from the completion notice.
        ''' </summary>
        Private Sub OnCreateProspectsOperationCompleted(ByVal arg As Object)
            ' Skipped when no one listens.
            If (Not (Me.CreateProspectsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled accompany the results.
                RaiseEvent CreateProspectsCompleted(Me, New CreateProspectsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same shape as CreateProspects but sends the CreateMembers operation; the dsProfile
        ''' argument goes under the element name Members, taken from the parameter name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/CreateMembers", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateMembers(ByVal Username As String, ByVal PassKey As String, ByVal Members As dsProfile) As Integer()
            ' Username, PassKey and Members in declared order.
            Dim results() As Object = Me.Invoke("CreateMembers", New Object() {Username, PassKey, Members})
            ' Element 0 is cast to an Integer array.
            Return CType(results(0),Integer())
        End Function

        ''' <summary>
        ''' Non-blocking CreateMembers; finish with EndCreateMembers.
        ''' </summary>
        Public Function BeginCreateMembers(ByVal Username As String, ByVal PassKey As String, ByVal Members As dsProfile, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CreateMembers", New Object() {Username, PassKey, Members}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the array or throws the error of the request.
        ''' </summary>
        Public Function EndCreateMembers(ByVal asyncResult As System.IAsyncResult) As Integer()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer())
        End Function

        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub CreateMembersAsync(ByVal Username As String, ByVal PassKey As String, ByVal Members As dsProfile)
            Me.CreateMembersAsync(Username, PassKey, Members, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based CreateMembers reporting through CreateMembersCompleted.
        ''' </summary>
        Public Overloads Sub CreateMembersAsync(ByVal Username As String, ByVal PassKey As String, ByVal Members As dsProfile, ByVal userState As Object)
            ' Callback built on first use.
            If (Me.CreateMembersOperationCompleted Is Nothing) Then
                Me.CreateMembersOperationCompleted = AddressOf Me.OnCreateMembersOperationCompleted
            End If
            ' Arguments in the same order as the blocking call.
            Me.InvokeAsync("CreateMembers", New Object() {Username, PassKey, Members}, Me.CreateMembersOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Translates the completion notice into CreateMembersCompletedEventArgs.
        ''' </summary>
        Private Sub OnCreateMembersOperationCompleted(ByVal arg As Object)
            ' No subscriber means no event.
            If (Not (Me.CreateMembersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Integer array, if any, travels inside Results.
                RaiseEvent CreateMembersCompleted(Me, New CreateMembersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends CreateProfiles with a dsProfile under the element name Profiles and returns an
        ''' Integer array; the three Create operations differ only in the operation and element
        ''' names sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/CreateProfiles", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateProfiles(ByVal Username As String, ByVal PassKey As String, ByVal Profiles As dsProfile) As Integer()
            ' The operation name string and the element name Profiles are all that distinguish
            ' this request from CreateProspects.
            Dim results() As Object = Me.Invoke("CreateProfiles", New Object() {Username, PassKey, Profiles})
            ' Element 0 is cast to an Integer array.
            Return CType(results(0),Integer())
        End Function

        ''' <summary>
        ''' Non-blocking CreateProfiles.
        ''' </summary>
        Public Function BeginCreateProfiles(ByVal Username As String, ByVal PassKey As String, ByVal Profiles As dsProfile, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CreateProfiles", New Object() {Username, PassKey, Profiles}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Completes the Begin call and returns the array.
        ''' </summary>
        Public Function EndCreateProfiles(ByVal asyncResult As System.IAsyncResult) As Integer()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer())
        End Function

        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub CreateProfilesAsync(ByVal Username As String, ByVal PassKey As String, ByVal Profiles As dsProfile)
            Me.CreateProfilesAsync(Username, PassKey, Profiles, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based CreateProfiles reporting through CreateProfilesCompleted.
        ''' </summary>
        Public Overloads Sub CreateProfilesAsync(ByVal Username As String, ByVal PassKey As String, ByVal Profiles As dsProfile, ByVal userState As Object)
            ' One-time creation of the callback.
            If (Me.CreateProfilesOperationCompleted Is Nothing) Then
                Me.CreateProfilesOperationCompleted = AddressOf Me.OnCreateProfilesOperationCompleted
            End If
            ' Same arguments as the blocking call.
            Me.InvokeAsync("CreateProfiles", New Object() {Username, PassKey, Profiles}, Me.CreateProfilesOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises CreateProfilesCompleted.
        ''' </summary>
        Private Sub OnCreateProfilesOperationCompleted(ByVal arg As Object)
            ' Nothing happens without a handler.
            If (Not (Me.CreateProfilesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The caller's userState returns in the event arguments.
                RaiseEvent CreateProfilesCompleted(Me, New CreateProfilesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends UpdateProspects with a dsProfile and returns a Boolean instead of the ID array
        ''' that CreateProspects returns.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/UpdateProspects", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateProspects(ByVal Username As String, ByVal PassKey As String, ByVal Prospects As dsProfile) As Boolean
            ' Three values in declared order, the dsProfile last.
            Dim results() As Object = Me.Invoke("UpdateProspects", New Object() {Username, PassKey, Prospects})
            ' Element 0 is unboxed to Boolean.
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' Non-blocking UpdateProspects.
        ''' </summary>
        Public Function BeginUpdateProspects(ByVal Username As String, ByVal PassKey As String, ByVal Prospects As dsProfile, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UpdateProspects", New Object() {Username, PassKey, Prospects}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the Boolean of the Begin call or throws its error.
        ''' </summary>
        Public Function EndUpdateProspects(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub UpdateProspectsAsync(ByVal Username As String, ByVal PassKey As String, ByVal Prospects As dsProfile)
            Me.UpdateProspectsAsync(Username, PassKey, Prospects, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based UpdateProspects reporting through UpdateProspectsCompleted.
        ''' </summary>
        Public Overloads Sub UpdateProspectsAsync(ByVal Username As String, ByVal PassKey As String, ByVal Prospects As dsProfile, ByVal userState As Object)
            ' Callback created lazily.
            If (Me.UpdateProspectsOperationCompleted Is Nothing) Then
                Me.UpdateProspectsOperationCompleted = AddressOf Me.OnUpdateProspectsOperationCompleted
            End If
            ' Same three arguments as the blocking form.
            Me.InvokeAsync("UpdateProspects", New Object() {Username, PassKey, Prospects}, Me.UpdateProspectsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Turns the completion notice into the typed event.
        ''' </summary>
        Private Sub OnUpdateProspectsOperationCompleted(ByVal arg As Object)
            ' Skipped with no handler.
            If (Not (Me.UpdateProspectsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Check Error and Cancelled before using the Boolean.
                RaiseEvent UpdateProspectsCompleted(Me, New UpdateProspectsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends a separate operation that takes the same dsProfile as UpdateProspects; the only
        ''' difference on the wire is the operation name and SOAPAction, so whether username and
        ''' password fields are written is up to the remote side, not this client.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/UpdateProspectsWithoutUpdatingUsernameAndPasswordFields", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateProspectsWithoutUpdatingUsernameAndPasswordFields(ByVal Username As String, ByVal PassKey As String, ByVal Prospects As dsProfile) As Boolean
            ' The long operation name string must match this method's name exactly for Invoke to
            ' find it.
            Dim results() As Object = Me.Invoke("UpdateProspectsWithoutUpdatingUsernameAndPasswordFields", New Object() {Username, PassKey, Prospects})
            ' Element 0 is unboxed to Boolean.
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' Non-blocking form of the same request.
        ''' </summary>
        Public Function BeginUpdateProspectsWithoutUpdatingUsernameAndPasswordFields(ByVal Username As String, ByVal PassKey As String, ByVal Prospects As dsProfile, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UpdateProspectsWithoutUpdatingUsernameAndPasswordFields", New Object() {Username, PassKey, Prospects}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Completes the Begin call and returns its Boolean.
        ''' </summary>
        Public Function EndUpdateProspectsWithoutUpdatingUsernameAndPasswordFields(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub UpdateProspectsWithoutUpdatingUsernameAndPasswordFieldsAsync(ByVal Username As String, ByVal PassKey As String, ByVal Prospects As dsProfile)
            Me.UpdateProspectsWithoutUpdatingUsernameAndPasswordFieldsAsync(Username, PassKey, Prospects, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form reporting through its own Completed event, separate from
        ''' UpdateProspectsCompleted.
        ''' </summary>
        Public Overloads Sub UpdateProspectsWithoutUpdatingUsernameAndPasswordFieldsAsync(ByVal Username As String, ByVal PassKey As String, ByVal Prospects As dsProfile, ByVal userState As Object)
            ' Lazy creation of this operation's own callback.
            If (Me.UpdateProspectsWithoutUpdatingUsernameAndPasswordFieldsOperationCompleted Is Nothing) Then
                Me.UpdateProspectsWithoutUpdatingUsernameAndPasswordFieldsOperationCompleted = AddressOf Me.OnUpdateProspectsWithoutUpdatingUsernameAndPasswordFieldsOperationCompleted
            End If
            ' Same three arguments as the blocking form.
            Me.InvokeAsync("UpdateProspectsWithoutUpdatingUsernameAndPasswordFields", New Object() {Username, PassKey, Prospects}, Me.UpdateProspectsWithoutUpdatingUsernameAndPasswordFieldsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises UpdateProspectsWithoutUpdatingUsernameAndPasswordFieldsCompleted.
        ''' </summary>
        Private Sub OnUpdateProspectsWithoutUpdatingUsernameAndPasswordFieldsOperationCompleted(ByVal arg As Object)
            ' Only when a handler is attached.
            If (Not (Me.UpdateProspectsWithoutUpdatingUsernameAndPasswordFieldsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged.
                RaiseEvent UpdateProspectsWithoutUpdatingUsernameAndPasswordFieldsCompleted(Me, New UpdateProspectsWithoutUpdatingUsernameAndPasswordFieldsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends UpdateMembers with a dsProfile under the element name Members and returns a
        ''' Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/UpdateMembers", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateMembers(ByVal Username As String, ByVal PassKey As String, ByVal Members As dsProfile) As Boolean
            ' Username, PassKey, Members in declared order.
            Dim results() As Object = Me.Invoke("UpdateMembers", New Object() {Username, PassKey, Members})
            ' Element 0 is unboxed to Boolean.
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' Non-blocking UpdateMembers.
        ''' </summary>
        Public Function BeginUpdateMembers(ByVal Username As String, ByVal PassKey As String, ByVal Members As dsProfile, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UpdateMembers", New Object() {Username, PassKey, Members}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the Boolean or throws the request's error.
        ''' </summary>
        Public Function EndUpdateMembers(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub UpdateMembersAsync(ByVal Username As String, ByVal PassKey As String, ByVal Members As dsProfile)
            Me.UpdateMembersAsync(Username, PassKey, Members, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based UpdateMembers reporting through UpdateMembersCompleted.
        ''' </summary>
        Public Overloads Sub UpdateMembersAsync(ByVal Username As String, ByVal PassKey As String, ByVal Members As dsProfile, ByVal userState As Object)
            ' Callback created once.
            If (Me.UpdateMembersOperationCompleted Is Nothing) Then
                Me.UpdateMembersOperationCompleted = AddressOf Me.OnUpdateMembersOperationCompleted
            End If
            ' Same arguments as the blocking call.
            Me.InvokeAsync("UpdateMembers", New Object() {Username, PassKey, Members}, Me.UpdateMembersOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Converts the completion notice into UpdateMembersCompletedEventArgs.
        ''' </summary>
        Private Sub OnUpdateMembersOperationCompleted(ByVal arg As Object)
            ' Skipped when unobserved.
            If (Not (Me.UpdateMembersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Boolean sits in Results when the call succeeded.
                RaiseEvent UpdateMembersCompleted(Me, New UpdateMembersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Member counterpart of the prospects variant: same dsProfile argument named Members,
        ''' different operation name and SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/UpdateMembersWithoutUpdatingUsernameAndPasswordFields", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateMembersWithoutUpdatingUsernameAndPasswordFields(ByVal Username As String, ByVal PassKey As String, ByVal Members As dsProfile) As Boolean
            ' The operation name string must stay identical to the method name.
            Dim results() As Object = Me.Invoke("UpdateMembersWithoutUpdatingUsernameAndPasswordFields", New Object() {Username, PassKey, Members})
            ' Element 0 is unboxed to Boolean.
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' Non-blocking form.
        ''' </summary>
        Public Function BeginUpdateMembersWithoutUpdatingUsernameAndPasswordFields(ByVal Username As String, ByVal PassKey As String, ByVal Members As dsProfile, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UpdateMembersWithoutUpdatingUsernameAndPasswordFields", New Object() {Username, PassKey, Members}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Completes the Begin call.
        ''' </summary>
        Public Function EndUpdateMembersWithoutUpdatingUsernameAndPasswordFields(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub UpdateMembersWithoutUpdatingUsernameAndPasswordFieldsAsync(ByVal Username As String, ByVal PassKey As String, ByVal Members As dsProfile)
            Me.UpdateMembersWithoutUpdatingUsernameAndPasswordFieldsAsync(Username, PassKey, Members, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form with its own Completed event.
        ''' </summary>
        Public Overloads Sub UpdateMembersWithoutUpdatingUsernameAndPasswordFieldsAsync(ByVal Username As String, ByVal PassKey As String, ByVal Members As dsProfile, ByVal userState As Object)
            ' Lazy callback creation.
            If (Me.UpdateMembersWithoutUpdatingUsernameAndPasswordFieldsOperationCompleted Is Nothing) Then
                Me.UpdateMembersWithoutUpdatingUsernameAndPasswordFieldsOperationCompleted = AddressOf Me.OnUpdateMembersWithoutUpdatingUsernameAndPasswordFieldsOperationCompleted
            End If
            ' Same argument order as the blocking form.
            Me.InvokeAsync("UpdateMembersWithoutUpdatingUsernameAndPasswordFields", New Object() {Username, PassKey, Members}, Me.UpdateMembersWithoutUpdatingUsernameAndPasswordFieldsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises UpdateMembersWithoutUpdatingUsernameAndPasswordFieldsCompleted.
        ''' </summary>
        Private Sub OnUpdateMembersWithoutUpdatingUsernameAndPasswordFieldsOperationCompleted(ByVal arg As Object)
            ' Only with a subscriber.
            If (Not (Me.UpdateMembersWithoutUpdatingUsernameAndPasswordFieldsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled accompany the Boolean.
                RaiseEvent UpdateMembersWithoutUpdatingUsernameAndPasswordFieldsCompleted(Me, New UpdateMembersWithoutUpdatingUsernameAndPasswordFieldsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends UpdateProfiles with a dsProfile under the element name Profiles and returns a
        ''' Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/UpdateProfiles", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateProfiles(ByVal Username As String, ByVal PassKey As String, ByVal Profiles As dsProfile) As Boolean
            ' Three values in declared order.
            Dim results() As Object = Me.Invoke("UpdateProfiles", New Object() {Username, PassKey, Profiles})
            ' Element 0 is unboxed to Boolean.
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' Non-blocking UpdateProfiles.
        ''' </summary>
        Public Function BeginUpdateProfiles(ByVal Username As String, ByVal PassKey As String, ByVal Profiles As dsProfile, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UpdateProfiles", New Object() {Username, PassKey, Profiles}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the Boolean or throws the request's failure.
        ''' </summary>
        Public Function EndUpdateProfiles(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub UpdateProfilesAsync(ByVal Username As String, ByVal PassKey As String, ByVal Profiles As dsProfile)
            Me.UpdateProfilesAsync(Username, PassKey, Profiles, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based UpdateProfiles reporting through UpdateProfilesCompleted.
        ''' </summary>
        Public Overloads Sub UpdateProfilesAsync(ByVal Username As String, ByVal PassKey As String, ByVal Profiles As dsProfile, ByVal userState As Object)
            ' Callback created on first use.
            If (Me.UpdateProfilesOperationCompleted Is Nothing) Then
                Me.UpdateProfilesOperationCompleted = AddressOf Me.OnUpdateProfilesOperationCompleted
            End If
            ' Same arguments as the blocking call.
            Me.InvokeAsync("UpdateProfiles", New Object() {Username, PassKey, Profiles}, Me.UpdateProfilesOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises UpdateProfilesCompleted.
        ''' </summary>
        Private Sub OnUpdateProfilesOperationCompleted(ByVal arg As Object)
            ' Skipped without a handler.
            If (Not (Me.UpdateProfilesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The caller's userState is handed back.
                RaiseEvent UpdateProfilesCompleted(Me, New UpdateProfilesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Profiles counterpart of the two variants above: same dsProfile argument, own operation
        ''' name and SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/UpdateProfilesWithoutUpdatingUsernameAndPasswordFields", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateProfilesWithoutUpdatingUsernameAndPasswordFields(ByVal Username As String, ByVal PassKey As String, ByVal Profiles As dsProfile) As Boolean
            ' Invoke locates the method by this exact string.
            Dim results() As Object = Me.Invoke("UpdateProfilesWithoutUpdatingUsernameAndPasswordFields", New Object() {Username, PassKey, Profiles})
            ' Element 0 is unboxed to Boolean.
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' Non-blocking form.
        ''' </summary>
        Public Function BeginUpdateProfilesWithoutUpdatingUsernameAndPasswordFields(ByVal Username As String, ByVal PassKey As String, ByVal Profiles As dsProfile, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UpdateProfilesWithoutUpdatingUsernameAndPasswordFields", New Object() {Username, PassKey, Profiles}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Completes the Begin call.
        ''' </summary>
        Public Function EndUpdateProfilesWithoutUpdatingUsernameAndPasswordFields(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub UpdateProfilesWithoutUpdatingUsernameAndPasswordFieldsAsync(ByVal Username As String, ByVal PassKey As String, ByVal Profiles As dsProfile)
            Me.UpdateProfilesWithoutUpdatingUsernameAndPasswordFieldsAsync(Username, PassKey, Profiles, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form reporting through its own Completed event.
        ''' </summary>
        Public Overloads Sub UpdateProfilesWithoutUpdatingUsernameAndPasswordFieldsAsync(ByVal Username As String, ByVal PassKey As String, ByVal Profiles As dsProfile, ByVal userState As Object)
            ' Lazy callback creation.
            If (Me.UpdateProfilesWithoutUpdatingUsernameAndPasswordFieldsOperationCompleted Is Nothing) Then
                Me.UpdateProfilesWithoutUpdatingUsernameAndPasswordFieldsOperationCompleted = AddressOf Me.OnUpdateProfilesWithoutUpdatingUsernameAndPasswordFieldsOperationCompleted
            End If
            ' Same three arguments as the blocking form.
            Me.InvokeAsync("UpdateProfilesWithoutUpdatingUsernameAndPasswordFields", New Object() {Username, PassKey, Profiles}, Me.UpdateProfilesWithoutUpdatingUsernameAndPasswordFieldsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises UpdateProfilesWithoutUpdatingUsernameAndPasswordFieldsCompleted.
        ''' </summary>
        Private Sub OnUpdateProfilesWithoutUpdatingUsernameAndPasswordFieldsOperationCompleted(ByVal arg As Object)
            ' Only when a handler is attached.
            If (Not (Me.UpdateProfilesWithoutUpdatingUsernameAndPasswordFieldsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through.
                RaiseEvent UpdateProfilesWithoutUpdatingUsernameAndPasswordFieldsCompleted(Me, New UpdateProfilesWithoutUpdatingUsernameAndPasswordFieldsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends GetProfileByUsernameAndPassword with the service credentials and a profile's login
        ''' pair, and returns the reply as a dsProfile; ProfileUsername and ProfilePassword are sent
        ''' exactly as given, with no trimming or checks.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetProfileByUsernameAndPassword", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProfileByUsernameAndPassword(ByVal Username As String, ByVal PassKey As String, ByVal ProfileUsername As String, ByVal ProfilePassword As String) As dsProfile
            ' Four strings, service pair first and profile pair second.
            Dim results() As Object = Me.Invoke("GetProfileByUsernameAndPassword", New Object() {Username, PassKey, ProfileUsername, ProfilePassword})
            ' Element 0 is cast to dsProfile; whether a failed match gives Nothing or an empty
            ' object depends on the reply.
            Return CType(results(0),dsProfile)
        End Function

        ''' <summary>
        ''' Non-blocking form.
        ''' </summary>
        Public Function BeginGetProfileByUsernameAndPassword(ByVal Username As String, ByVal PassKey As String, ByVal ProfileUsername As String, ByVal ProfilePassword As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetProfileByUsernameAndPassword", New Object() {Username, PassKey, ProfileUsername, ProfilePassword}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the dsProfile or throws the request's error.
        ''' </summary>
        Public Function EndGetProfileByUsernameAndPassword(ByVal asyncResult As System.IAsyncResult) As dsProfile
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),dsProfile)
        End Function

        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetProfileByUsernameAndPasswordAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileUsername As String, ByVal ProfilePassword As String)
            Me.GetProfileByUsernameAndPasswordAsync(Username, PassKey, ProfileUsername, ProfilePassword, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form; the dsProfile arrives in GetProfileByUsernameAndPasswordCompleted.
        ''' </summary>
        Public Overloads Sub GetProfileByUsernameAndPasswordAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileUsername As String, ByVal ProfilePassword As String, ByVal userState As Object)
            ' Callback created once.
            If (Me.GetProfileByUsernameAndPasswordOperationCompleted Is Nothing) Then
                Me.GetProfileByUsernameAndPasswordOperationCompleted = AddressOf Me.OnGetProfileByUsernameAndPasswordOperationCompleted
            End If
            ' Same four arguments as the blocking call.
            Me.InvokeAsync("GetProfileByUsernameAndPassword", New Object() {Username, PassKey, ProfileUsername, ProfilePassword}, Me.GetProfileByUsernameAndPasswordOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises the typed completion event.
        ''' </summary>
        Private Sub OnGetProfileByUsernameAndPasswordOperationCompleted(ByVal arg As Object)
            ' Skipped without a handler.
            If (Not (Me.GetProfileByUsernameAndPasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Check Error and Cancelled before reading the profile from Results.
                RaiseEvent GetProfileByUsernameAndPasswordCompleted(Me, New GetProfileByUsernameAndPasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Looks up a profile by the EncryptedProfileID string and returns a dsProfile; this client
        ''' passes the string through untouched, so a value from Encrypt must be supplied already
        ''' encrypted.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetProfileByEncryptedProfileID", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProfileByEncryptedProfileID(ByVal Username As String, ByVal PassKey As String, ByVal EncryptedProfileID As String) As dsProfile
            ' Three strings in declared order.
            Dim results() As Object = Me.Invoke("GetProfileByEncryptedProfileID", New Object() {Username, PassKey, EncryptedProfileID})
            ' Element 0 is cast to dsProfile.
            Return CType(results(0),dsProfile)
        End Function

        ''' <summary>
        ''' Non-blocking form.
        ''' </summary>
        Public Function BeginGetProfileByEncryptedProfileID(ByVal Username As String, ByVal PassKey As String, ByVal EncryptedProfileID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetProfileByEncryptedProfileID", New Object() {Username, PassKey, EncryptedProfileID}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the dsProfile of the Begin call.
        ''' </summary>
        Public Function EndGetProfileByEncryptedProfileID(ByVal asyncResult As System.IAsyncResult) As dsProfile
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),dsProfile)
        End Function

        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetProfileByEncryptedProfileIDAsync(ByVal Username As String, ByVal PassKey As String, ByVal EncryptedProfileID As String)
            Me.GetProfileByEncryptedProfileIDAsync(Username, PassKey, EncryptedProfileID, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form reporting through GetProfileByEncryptedProfileIDCompleted.
        ''' </summary>
        Public Overloads Sub GetProfileByEncryptedProfileIDAsync(ByVal Username As String, ByVal PassKey As String, ByVal EncryptedProfileID As String, ByVal userState As Object)
            ' Lazy callback creation.
            If (Me.GetProfileByEncryptedProfileIDOperationCompleted Is Nothing) Then
                Me.GetProfileByEncryptedProfileIDOperationCompleted = AddressOf Me.OnGetProfileByEncryptedProfileIDOperationCompleted
            End If
            ' Same arguments as the blocking form.
            Me.InvokeAsync("GetProfileByEncryptedProfileID", New Object() {Username, PassKey, EncryptedProfileID}, Me.GetProfileByEncryptedProfileIDOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises the typed completion event.
        ''' </summary>
        Private Sub OnGetProfileByEncryptedProfileIDOperationCompleted(ByVal arg As Object)
            ' Only with a subscriber.
            If (Not (Me.GetProfileByEncryptedProfileIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The userState given to the Async call returns here.
                RaiseEvent GetProfileByEncryptedProfileIDCompleted(Me, New GetProfileByEncryptedProfileIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Looks up a profile by the Integer ProfileID and returns a dsProfile; zero or negative
        ''' IDs are sent without any check.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetProfileByProfileID", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProfileByProfileID(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer) As dsProfile
            ' ProfileID is boxed as an Integer in the third slot.
            Dim results() As Object = Me.Invoke("GetProfileByProfileID", New Object() {Username, PassKey, ProfileID})
            ' Element 0 is cast to dsProfile.
            Return CType(results(0),dsProfile)
        End Function

        ''' <summary>
        ''' Non-blocking form.
        ''' </summary>
        Public Function BeginGetProfileByProfileID(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetProfileByProfileID", New Object() {Username, PassKey, ProfileID}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the dsProfile or throws.
        ''' </summary>
        Public Function EndGetProfileByProfileID(ByVal asyncResult As System.IAsyncResult) As dsProfile
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),dsProfile)
        End Function

        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetProfileByProfileIDAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer)
            Me.GetProfileByProfileIDAsync(Username, PassKey, ProfileID, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form reporting through GetProfileByProfileIDCompleted.
        ''' </summary>
        Public Overloads Sub GetProfileByProfileIDAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal userState As Object)
            ' Callback created on first call.
            If (Me.GetProfileByProfileIDOperationCompleted Is Nothing) Then
                Me.GetProfileByProfileIDOperationCompleted = AddressOf Me.OnGetProfileByProfileIDOperationCompleted
            End If
            ' Same arguments as the blocking form.
            Me.InvokeAsync("GetProfileByProfileID", New Object() {Username, PassKey, ProfileID}, Me.GetProfileByProfileIDOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises the typed completion event.
        ''' </summary>
        Private Sub OnGetProfileByProfileIDOperationCompleted(ByVal arg As Object)
            ' Skipped when nobody listens.
            If (Not (Me.GetProfileByProfileIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled travel with the profile.
                RaiseEvent GetProfileByProfileIDCompleted(Me, New GetProfileByProfileIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends UpdateUsernameAndPassword for one ProfileID with the new login pair and returns a
        ''' Boolean; ProfileUsername and ProfilePassword are the new values, distinct from the
        ''' service Username and PassKey in the first two slots.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/UpdateUsernameAndPassword", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateUsernameAndPassword(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal ProfileUsername As String, ByVal ProfilePassword As String) As Boolean
            ' Five values in declared order; an empty new password is sent as an empty element,
            ' not skipped.
            Dim results() As Object = Me.Invoke("UpdateUsernameAndPassword", New Object() {Username, PassKey, ProfileID, ProfileUsername, ProfilePassword})
            ' Element 0 is unboxed to Boolean.
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' Non-blocking form.
        ''' </summary>
        Public Function BeginUpdateUsernameAndPassword(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal ProfileUsername As String, ByVal ProfilePassword As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UpdateUsernameAndPassword", New Object() {Username, PassKey, ProfileID, ProfileUsername, ProfilePassword}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Completes the Begin call.
        ''' </summary>
        Public Function EndUpdateUsernameAndPassword(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub UpdateUsernameAndPasswordAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal ProfileUsername As String, ByVal ProfilePassword As String)
            Me.UpdateUsernameAndPasswordAsync(Username, PassKey, ProfileID, ProfileUsername, ProfilePassword, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form reporting through UpdateUsernameAndPasswordCompleted.
        ''' </summary>
        Public Overloads Sub UpdateUsernameAndPasswordAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal ProfileUsername As String, ByVal ProfilePassword As String, ByVal userState As Object)
            ' Lazy callback creation.
            If (Me.UpdateUsernameAndPasswordOperationCompleted Is Nothing) Then
                Me.UpdateUsernameAndPasswordOperationCompleted = AddressOf Me.OnUpdateUsernameAndPasswordOperationCompleted
            End If
            ' Same five arguments as the blocking form.
            Me.InvokeAsync("UpdateUsernameAndPassword", New Object() {Username, PassKey, ProfileID, ProfileUsername, ProfilePassword}, Me.UpdateUsernameAndPasswordOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises the typed completion event.
        ''' </summary>
        Private Sub OnUpdateUsernameAndPasswordOperationCompleted(ByVal arg As Object)
            ' Only with a handler.
            If (Not (Me.UpdateUsernameAndPasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Boolean sits in Results when no error occurred.
                RaiseEvent UpdateUsernameAndPasswordCompleted(Me, New UpdateUsernameAndPasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Requests GetProfileDistricts for one ProfileID and returns a dsProfile_Districts.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetProfileDistricts", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProfileDistricts(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer) As dsProfile_Districts
            ' Three values; ProfileID is boxed as an Integer.
            Dim results() As Object = Me.Invoke("GetProfileDistricts", New Object() {Username, PassKey, ProfileID})
            ' Element 0 is cast to dsProfile_Districts.
            Return CType(results(0),dsProfile_Districts)
        End Function

        ''' <summary>
        ''' Non-blocking form.
        ''' </summary>
        Public Function BeginGetProfileDistricts(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetProfileDistricts", New Object() {Username, PassKey, ProfileID}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the result or throws the request's error.
        ''' </summary>
        Public Function EndGetProfileDistricts(ByVal asyncResult As System.IAsyncResult) As dsProfile_Districts
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),dsProfile_Districts)
        End Function

        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetProfileDistrictsAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer)
            Me.GetProfileDistrictsAsync(Username, PassKey, ProfileID, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form reporting through GetProfileDistrictsCompleted.
        ''' </summary>
        Public Overloads Sub GetProfileDistrictsAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal userState As Object)
            ' Callback created once.
            If (Me.GetProfileDistrictsOperationCompleted Is Nothing) Then
                Me.GetProfileDistrictsOperationCompleted = AddressOf Me.OnGetProfileDistrictsOperationCompleted
            End If
            ' Same arguments as the blocking call.
            Me.InvokeAsync("GetProfileDistricts", New Object() {Username, PassKey, ProfileID}, Me.GetProfileDistrictsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises the typed completion event.
        ''' </summary>
        Private Sub OnGetProfileDistrictsOperationCompleted(ByVal arg As Object)
            ' Skipped without a subscriber.
            If (Not (Me.GetProfileDistrictsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState comes back to the handler.
                RaiseEvent GetProfileDistrictsCompleted(Me, New GetProfileDistrictsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Requests GetProfileOfficials for one ProfileID and returns a dsProfile_Officials.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetProfileOfficials", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProfileOfficials(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer) As dsProfile_Officials
            ' Three values in declared order.
            Dim results() As Object = Me.Invoke("GetProfileOfficials", New Object() {Username, PassKey, ProfileID})
            ' Element 0 is cast to dsProfile_Officials.
            Return CType(results(0),dsProfile_Officials)
        End Function

        ''' <summary>
        ''' Non-blocking form.
        ''' </summary>
        Public Function BeginGetProfileOfficials(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetProfileOfficials", New Object() {Username, PassKey, ProfileID}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Completes the Begin call.
        ''' </summary>
        Public Function EndGetProfileOfficials(ByVal asyncResult As System.IAsyncResult) As dsProfile_Officials
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),dsProfile_Officials)
        End Function

        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetProfileOfficialsAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer)
            Me.GetProfileOfficialsAsync(Username, PassKey, ProfileID, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form reporting through GetProfileOfficialsCompleted.
        ''' </summary>
        Public Overloads Sub GetProfileOfficialsAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal userState As Object)
            ' Lazy callback creation.
            If (Me.GetProfileOfficialsOperationCompleted Is Nothing) Then
                Me.GetProfileOfficialsOperationCompleted = AddressOf Me.OnGetProfileOfficialsOperationCompleted
            End If
            ' Same arguments as the blocking form.
            Me.InvokeAsync("GetProfileOfficials", New Object() {Username, PassKey, ProfileID}, Me.GetProfileOfficialsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises the typed completion event.
        ''' </summary>
        Private Sub OnGetProfileOfficialsOperationCompleted(ByVal arg As Object)
            ' Only when handled.
            If (Not (Me.GetProfileOfficialsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled accompany the results.
                RaiseEvent GetProfileOfficialsCompleted(Me, New GetProfileOfficialsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends CreateProfileRelationships with a dsProfileRelation and returns a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/CreateProfileRelationships", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateProfileRelationships(ByVal Username As String, ByVal PassKey As String, ByVal ProfileRelations As dsProfileRelation) As Boolean
            ' The dsProfileRelation is serialized whole into the third element.
            Dim results() As Object = Me.Invoke("CreateProfileRelationships", New Object() {Username, PassKey, ProfileRelations})
            ' Element 0 is unboxed to Boolean.
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' Non-blocking form.
        ''' </summary>
        Public Function BeginCreateProfileRelationships(ByVal Username As String, ByVal PassKey As String, ByVal ProfileRelations As dsProfileRelation, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CreateProfileRelationships", New Object() {Username, PassKey, ProfileRelations}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the Boolean or throws.
        ''' </summary>
        Public Function EndCreateProfileRelationships(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub CreateProfileRelationshipsAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileRelations As dsProfileRelation)
            Me.CreateProfileRelationshipsAsync(Username, PassKey, ProfileRelations, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form reporting through CreateProfileRelationshipsCompleted.
        ''' </summary>
        Public Overloads Sub CreateProfileRelationshipsAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileRelations As dsProfileRelation, ByVal userState As Object)
            ' Callback created on first use.
            If (Me.CreateProfileRelationshipsOperationCompleted Is Nothing) Then
                Me.CreateProfileRelationshipsOperationCompleted = AddressOf Me.OnCreateProfileRelationshipsOperationCompleted
            End If
            ' Same three arguments as the blocking call.
            Me.InvokeAsync("CreateProfileRelationships", New Object() {Username, PassKey, ProfileRelations}, Me.CreateProfileRelationshipsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises the typed completion event.
        ''' </summary>
        Private Sub OnCreateProfileRelationshipsOperationCompleted(ByVal arg As Object)
            ' Skipped without a handler.
            If (Not (Me.CreateProfileRelationshipsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState returns unchanged.
                RaiseEvent CreateProfileRelationshipsCompleted(Me, New CreateProfileRelationshipsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Requests GetProfileRelationTypes with only the two credential strings and returns a
        ''' dsRelationType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetProfileRelationTypes", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProfileRelationTypes(ByVal Username As String, ByVal PassKey As String) As dsRelationType
            ' Two-element array.
            Dim results() As Object = Me.Invoke("GetProfileRelationTypes", New Object() {Username, PassKey})
            ' Element 0 is cast to dsRelationType.
            Return CType(results(0),dsRelationType)
        End Function

        ''' <summary>
        ''' Non-blocking form.
        ''' </summary>
        Public Function BeginGetProfileRelationTypes(ByVal Username As String, ByVal PassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetProfileRelationTypes", New Object() {Username, PassKey}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Completes the Begin call.
        ''' </summary>
        Public Function EndGetProfileRelationTypes(ByVal asyncResult As System.IAsyncResult) As dsRelationType
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),dsRelationType)
        End Function

        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetProfileRelationTypesAsync(ByVal Username As String, ByVal PassKey As String)
            Me.GetProfileRelationTypesAsync(Username, PassKey, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form reporting through GetProfileRelationTypesCompleted.
        ''' </summary>
        Public Overloads Sub GetProfileRelationTypesAsync(ByVal Username As String, ByVal PassKey As String, ByVal userState As Object)
            ' Lazy callback creation.
            If (Me.GetProfileRelationTypesOperationCompleted Is Nothing) Then
                Me.GetProfileRelationTypesOperationCompleted = AddressOf Me.OnGetProfileRelationTypesOperationCompleted
            End If
            ' Same two arguments as the blocking call.
            Me.InvokeAsync("GetProfileRelationTypes", New Object() {Username, PassKey}, Me.GetProfileRelationTypesOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises the typed completion event.
        ''' </summary>
        Private Sub OnGetProfileRelationTypesOperationCompleted(ByVal arg As Object)
            ' Only with a subscriber.
            If (Not (Me.GetProfileRelationTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled come with the results.
                RaiseEvent GetProfileRelationTypesCompleted(Me, New GetProfileRelationTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Requests GetAffiliationCodes with only the credentials and returns a dsAffiliations, the
        ''' same type UpdateProfileAffCodes takes as its AvailableAffCodes argument.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetAffiliationCodes", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAffiliationCodes(ByVal Username As String, ByVal PassKey As String) As dsAffiliations
            ' Two-element array.
            Dim results() As Object = Me.Invoke("GetAffiliationCodes", New Object() {Username, PassKey})
            ' Element 0 is cast to dsAffiliations.
            Return CType(results(0),dsAffiliations)
        End Function

        ''' <summary>
        ''' Non-blocking form.
        ''' </summary>
        Public Function BeginGetAffiliationCodes(ByVal Username As String, ByVal PassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAffiliationCodes", New Object() {Username, PassKey}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the dsAffiliations or throws.
        ''' </summary>
        Public Function EndGetAffiliationCodes(ByVal asyncResult As System.IAsyncResult) As dsAffiliations
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),dsAffiliations)
        End Function

        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetAffiliationCodesAsync(ByVal Username As String, ByVal PassKey As String)
            Me.GetAffiliationCodesAsync(Username, PassKey, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form reporting through GetAffiliationCodesCompleted.
        ''' </summary>
        Public Overloads Sub GetAffiliationCodesAsync(ByVal Username As String, ByVal PassKey As String, ByVal userState As Object)
            ' Callback built once.
            If (Me.GetAffiliationCodesOperationCompleted Is Nothing) Then
                Me.GetAffiliationCodesOperationCompleted = AddressOf Me.OnGetAffiliationCodesOperationCompleted
            End If
            ' Same arguments as the blocking form.
            Me.InvokeAsync("GetAffiliationCodes", New Object() {Username, PassKey}, Me.GetAffiliationCodesOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises the typed completion event.
        ''' </summary>
        Private Sub OnGetAffiliationCodesOperationCompleted(ByVal arg As Object)
            ' Skipped when nobody listens.
            If (Not (Me.GetAffiliationCodesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState returns to the handler.
                RaiseEvent GetAffiliationCodesCompleted(Me, New GetAffiliationCodesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Requests GetProfileAffiliationCodes for one ProfileID and returns a dsAffPro, the type
        ''' that CreateProfileAffCodes and the SelectedAffCodes argument of UpdateProfileAffCodes
        ''' take.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetProfileAffiliationCodes", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProfileAffiliationCodes(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer) As dsAffPro
            ' Three values in declared order.
            Dim results() As Object = Me.Invoke("GetProfileAffiliationCodes", New Object() {Username, PassKey, ProfileID})
            ' Element 0 is cast to dsAffPro.
            Return CType(results(0),dsAffPro)
        End Function

        ''' <summary>
        ''' Non-blocking form.
        ''' </summary>
        Public Function BeginGetProfileAffiliationCodes(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetProfileAffiliationCodes", New Object() {Username, PassKey, ProfileID}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Completes the Begin call.
        ''' </summary>
        Public Function EndGetProfileAffiliationCodes(ByVal asyncResult As System.IAsyncResult) As dsAffPro
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),dsAffPro)
        End Function

        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetProfileAffiliationCodesAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer)
            Me.GetProfileAffiliationCodesAsync(Username, PassKey, ProfileID, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form reporting through GetProfileAffiliationCodesCompleted.
        ''' </summary>
        Public Overloads Sub GetProfileAffiliationCodesAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal userState As Object)
            ' Lazy callback creation.
            If (Me.GetProfileAffiliationCodesOperationCompleted Is Nothing) Then
                Me.GetProfileAffiliationCodesOperationCompleted = AddressOf Me.OnGetProfileAffiliationCodesOperationCompleted
            End If
            ' Same arguments as the blocking call.
            Me.InvokeAsync("GetProfileAffiliationCodes", New Object() {Username, PassKey, ProfileID}, Me.GetProfileAffiliationCodesOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises the typed completion event.
        ''' </summary>
        Private Sub OnGetProfileAffiliationCodesOperationCompleted(ByVal arg As Object)
            ' Only when handled.
            If (Not (Me.GetProfileAffiliationCodesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled accompany the dsAffPro.
                RaiseEvent GetProfileAffiliationCodesCompleted(Me, New GetProfileAffiliationCodesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends CreateProfileAffCodes with a dsAffPro and returns a Boolean; unlike
        ''' UpdateProfileAffCodes it takes no separate ProfileID.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/CreateProfileAffCodes", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateProfileAffCodes(ByVal Username As String, ByVal PassKey As String, ByVal ProfileAffCodes As dsAffPro) As Boolean
            ' The dsAffPro is serialized whole into the third element.
            Dim results() As Object = Me.Invoke("CreateProfileAffCodes", New Object() {Username, PassKey, ProfileAffCodes})
            ' Element 0 is unboxed to Boolean.
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' Non-blocking form.
        ''' </summary>
        Public Function BeginCreateProfileAffCodes(ByVal Username As String, ByVal PassKey As String, ByVal ProfileAffCodes As dsAffPro, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CreateProfileAffCodes", New Object() {Username, PassKey, ProfileAffCodes}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the Boolean or throws.
        ''' </summary>
        Public Function EndCreateProfileAffCodes(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub CreateProfileAffCodesAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileAffCodes As dsAffPro)
            Me.CreateProfileAffCodesAsync(Username, PassKey, ProfileAffCodes, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form reporting through CreateProfileAffCodesCompleted.
        ''' </summary>
        Public Overloads Sub CreateProfileAffCodesAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileAffCodes As dsAffPro, ByVal userState As Object)
            ' Callback created on first call.
            If (Me.CreateProfileAffCodesOperationCompleted Is Nothing) Then
                Me.CreateProfileAffCodesOperationCompleted = AddressOf Me.OnCreateProfileAffCodesOperationCompleted
            End If
            ' Same arguments as the blocking form.
            Me.InvokeAsync("CreateProfileAffCodes", New Object() {Username, PassKey, ProfileAffCodes}, Me.CreateProfileAffCodesOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises the typed completion event.
        ''' </summary>
        Private Sub OnCreateProfileAffCodesOperationCompleted(ByVal arg As Object)
            ' Skipped without a handler.
            If (Not (Me.CreateProfileAffCodesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState returns unchanged.
                RaiseEvent CreateProfileAffCodesCompleted(Me, New CreateProfileAffCodesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends UpdateProfileAffCodes with a ProfileID, a dsAffiliations of AvailableAffCodes and
        ''' a dsAffPro of SelectedAffCodes, returning a Boolean; both objects are serialized in
        ''' full, so large code lists make the request large.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/UpdateProfileAffCodes", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateProfileAffCodes(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal AvailableAffCodes As dsAffiliations, ByVal SelectedAffCodes As dsAffPro) As Boolean
            ' Five values in declared order; the two object arguments must stay in this order
            ' because each is written under its own parameter name.
            Dim results() As Object = Me.Invoke("UpdateProfileAffCodes", New Object() {Username, PassKey, ProfileID, AvailableAffCodes, SelectedAffCodes})
            ' Element 0 is unboxed to Boolean.
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' Non-blocking form taking the same five values.
        ''' </summary>
        Public Function BeginUpdateProfileAffCodes(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal AvailableAffCodes As dsAffiliations, ByVal SelectedAffCodes As dsAffPro, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UpdateProfileAffCodes", New Object() {Username, PassKey, ProfileID, AvailableAffCodes, SelectedAffCodes}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Completes the Begin call.
        ''' </summary>
        Public Function EndUpdateProfileAffCodes(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' Forwards all five values and Nothing as userState.
        ''' </summary>
        Public Overloads Sub UpdateProfileAffCodesAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal AvailableAffCodes As dsAffiliations, ByVal SelectedAffCodes As dsAffPro)
            Me.UpdateProfileAffCodesAsync(Username, PassKey, ProfileID, AvailableAffCodes, SelectedAffCodes, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form reporting through UpdateProfileAffCodesCompleted.
        ''' </summary>
        Public Overloads Sub UpdateProfileAffCodesAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal AvailableAffCodes As dsAffiliations, ByVal SelectedAffCodes As dsAffPro, ByVal userState As Object)
            ' Lazy callback creation.
            If (Me.UpdateProfileAffCodesOperationCompleted Is Nothing) Then
                Me.UpdateProfileAffCodesOperationCompleted = AddressOf Me.OnUpdateProfileAffCodesOperationCompleted
            End If
            ' Same five arguments as the blocking call.
            Me.InvokeAsync("UpdateProfileAffCodes", New Object() {Username, PassKey, ProfileID, AvailableAffCodes, SelectedAffCodes}, Me.UpdateProfileAffCodesOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises the typed completion event.
        ''' </summary>
        Private Sub OnUpdateProfileAffCodesOperationCompleted(ByVal arg As Object)
            ' Only with a subscriber.
            If (Not (Me.UpdateProfileAffCodesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Check Error and Cancelled before using the Boolean.
                RaiseEvent UpdateProfileAffCodesCompleted(Me, New UpdateProfileAffCodesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Requests GetProfileEventSignUps for one ProfileID and returns a dsEventSignUps.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetProfileEventSignUps", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProfileEventSignUps(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer) As dsEventSignUps
            ' Three values in declared order.
            Dim results() As Object = Me.Invoke("GetProfileEventSignUps", New Object() {Username, PassKey, ProfileID})
            ' Element 0 is cast to dsEventSignUps.
            Return CType(results(0),dsEventSignUps)
        End Function

        ''' <summary>
        ''' Non-blocking form.
        ''' </summary>
        Public Function BeginGetProfileEventSignUps(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetProfileEventSignUps", New Object() {Username, PassKey, ProfileID}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the result or throws.
        ''' </summary>
        Public Function EndGetProfileEventSignUps(ByVal asyncResult As System.IAsyncResult) As dsEventSignUps
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),dsEventSignUps)
        End Function

        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetProfileEventSignUpsAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer)
            Me.GetProfileEventSignUpsAsync(Username, PassKey, ProfileID, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form reporting through GetProfileEventSignUpsCompleted.
        ''' </summary>
        Public Overloads Sub GetProfileEventSignUpsAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal userState As Object)
            ' Callback created once.
            If (Me.GetProfileEventSignUpsOperationCompleted Is Nothing) Then
                Me.GetProfileEventSignUpsOperationCompleted = AddressOf Me.OnGetProfileEventSignUpsOperationCompleted
            End If
            ' Same arguments as the blocking form.
            Me.InvokeAsync("GetProfileEventSignUps", New Object() {Username, PassKey, ProfileID}, Me.GetProfileEventSignUpsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises the typed completion event.
        ''' </summary>
        Private Sub OnGetProfileEventSignUpsOperationCompleted(ByVal arg As Object)
            ' Skipped when unobserved.
            If (Not (Me.GetProfileEventSignUpsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState returns to the handler.
                RaiseEvent GetProfileEventSignUpsCompleted(Me, New GetProfileEventSignUpsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Requests GetEventsAndEventItems for a StartDate to EndDate range and returns a
        ''' dsEventsAndEventItems; this client does not check that StartDate comes before EndDate,
        ''' so a reversed range is sent as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetEventsAndEventItems", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEventsAndEventItems(ByVal Username As String, ByVal PassKey As String, ByVal StartDate As Date, ByVal EndDate As Date) As dsEventsAndEventItems
            ' Four values; both dates are serialized as date-time elements, including their time
            ' part.
            Dim results() As Object = Me.Invoke("GetEventsAndEventItems", New Object() {Username, PassKey, StartDate, EndDate})
            ' Element 0 is cast to dsEventsAndEventItems.
            Return CType(results(0),dsEventsAndEventItems)
        End Function

        ''' <summary>
        ''' Non-blocking form.
        ''' </summary>
        Public Function BeginGetEventsAndEventItems(ByVal Username As String, ByVal PassKey As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEventsAndEventItems", New Object() {Username, PassKey, StartDate, EndDate}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Completes the Begin call.
        ''' </summary>
        Public Function EndGetEventsAndEventItems(ByVal asyncResult As System.IAsyncResult) As dsEventsAndEventItems
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),dsEventsAndEventItems)
        End Function

        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetEventsAndEventItemsAsync(ByVal Username As String, ByVal PassKey As String, ByVal StartDate As Date, ByVal EndDate As Date)
            Me.GetEventsAndEventItemsAsync(Username, PassKey, StartDate, EndDate, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form reporting through GetEventsAndEventItemsCompleted.
        ''' </summary>
        Public Overloads Sub GetEventsAndEventItemsAsync(ByVal Username As String, ByVal PassKey As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            ' Lazy callback creation.
            If (Me.GetEventsAndEventItemsOperationCompleted Is Nothing) Then
                Me.GetEventsAndEventItemsOperationCompleted = AddressOf Me.OnGetEventsAndEventItemsOperationCompleted
            End If
            ' Same four arguments as the blocking call.
            Me.InvokeAsync("GetEventsAndEventItems", New Object() {Username, PassKey, StartDate, EndDate}, Me.GetEventsAndEventItemsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises the typed completion event.
        ''' </summary>
        Private Sub OnGetEventsAndEventItemsOperationCompleted(ByVal arg As Object)
            ' Only when handled.
            If (Not (Me.GetEventsAndEventItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled accompany the results.
                RaiseEvent GetEventsAndEventItemsCompleted(Me, New GetEventsAndEventItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same date-range request as GetEventsAndEventItems but sends the GetEvents operation and
        ''' returns a dsEventList; again the range is not checked here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetEvents", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEvents(ByVal Username As String, ByVal PassKey As String, ByVal StartDate As Date, ByVal EndDate As Date) As dsEventList
            ' Four values in declared order.
            Dim results() As Object = Me.Invoke("GetEvents", New Object() {Username, PassKey, StartDate, EndDate})
            ' Element 0 is cast to dsEventList.
            Return CType(results(0),dsEventList)
        End Function

        ''' <summary>
        ''' Non-blocking form.
        ''' </summary>
        Public Function BeginGetEvents(ByVal Username As String, ByVal PassKey As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEvents", New Object() {Username, PassKey, StartDate, EndDate}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the dsEventList or throws.
        ''' </summary>
        Public Function EndGetEvents(ByVal asyncResult As System.IAsyncResult) As dsEventList
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),dsEventList)
        End Function

        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetEventsAsync(ByVal Username As String, ByVal PassKey As String, ByVal StartDate As Date, ByVal EndDate As Date)
            Me.GetEventsAsync(Username, PassKey, StartDate, EndDate, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form reporting through GetEventsCompleted.
        ''' </summary>
        Public Overloads Sub GetEventsAsync(ByVal Username As String, ByVal PassKey As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            ' Callback built on first use.
            If (Me.GetEventsOperationCompleted Is Nothing) Then
                Me.GetEventsOperationCompleted = AddressOf Me.OnGetEventsOperationCompleted
            End If
            ' Same arguments as the blocking form.
            Me.InvokeAsync("GetEvents", New Object() {Username, PassKey, StartDate, EndDate}, Me.GetEventsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises the typed completion event.
        ''' </summary>
        Private Sub OnGetEventsOperationCompleted(ByVal arg As Object)
            ' Skipped without a subscriber.
            If (Not (Me.GetEventsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState comes back unchanged.
                RaiseEvent GetEventsCompleted(Me, New GetEventsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same login lookup as GetProfileByUsernameAndPassword but sends its own operation and
        ''' returns a dsProfileNA instead of a dsProfile.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetProfileNAByUsernameAndPassword", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProfileNAByUsernameAndPassword(ByVal Username As String, ByVal PassKey As String, ByVal ProfileUsername As String, ByVal ProfilePassword As String) As dsProfileNA
            ' Four strings, service pair then profile pair.
            Dim results() As Object = Me.Invoke("GetProfileNAByUsernameAndPassword", New Object() {Username, PassKey, ProfileUsername, ProfilePassword})
            ' Element 0 is cast to dsProfileNA.
            Return CType(results(0),dsProfileNA)
        End Function

        ''' <summary>
        ''' Non-blocking form.
        ''' </summary>
        Public Function BeginGetProfileNAByUsernameAndPassword(ByVal Username As String, ByVal PassKey As String, ByVal ProfileUsername As String, ByVal ProfilePassword As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetProfileNAByUsernameAndPassword", New Object() {Username, PassKey, ProfileUsername, ProfilePassword}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Completes the Begin call.
        ''' </summary>
        Public Function EndGetProfileNAByUsernameAndPassword(ByVal asyncResult As System.IAsyncResult) As dsProfileNA
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),dsProfileNA)
        End Function

        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetProfileNAByUsernameAndPasswordAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileUsername As String, ByVal ProfilePassword As String)
            Me.GetProfileNAByUsernameAndPasswordAsync(Username, PassKey, ProfileUsername, ProfilePassword, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form reporting through GetProfileNAByUsernameAndPasswordCompleted.
        ''' </summary>
        Public Overloads Sub GetProfileNAByUsernameAndPasswordAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileUsername As String, ByVal ProfilePassword As String, ByVal userState As Object)
            ' Lazy callback creation.
            If (Me.GetProfileNAByUsernameAndPasswordOperationCompleted Is Nothing) Then
                Me.GetProfileNAByUsernameAndPasswordOperationCompleted = AddressOf Me.OnGetProfileNAByUsernameAndPasswordOperationCompleted
            End If
            ' Same four arguments as the blocking call.
            Me.InvokeAsync("GetProfileNAByUsernameAndPassword", New Object() {Username, PassKey, ProfileUsername, ProfilePassword}, Me.GetProfileNAByUsernameAndPasswordOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises the typed completion event.
        ''' </summary>
        Private Sub OnGetProfileNAByUsernameAndPasswordOperationCompleted(ByVal arg As Object)
            ' Only with a handler.
            If (Not (Me.GetProfileNAByUsernameAndPasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled travel with the dsProfileNA.
                RaiseEvent GetProfileNAByUsernameAndPasswordCompleted(Me, New GetProfileNAByUsernameAndPasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Encrypted-ID lookup returning a dsProfileNA; the EncryptedProfileID string is sent
        ''' unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetProfileNAByEncryptedProfileID", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProfileNAByEncryptedProfileID(ByVal Username As String, ByVal PassKey As String, ByVal EncryptedProfileID As String) As dsProfileNA
            ' Three strings in declared order.
            Dim results() As Object = Me.Invoke("GetProfileNAByEncryptedProfileID", New Object() {Username, PassKey, EncryptedProfileID})
            ' Element 0 is cast to dsProfileNA.
            Return CType(results(0),dsProfileNA)
        End Function

        ''' <summary>
        ''' Non-blocking form.
        ''' </summary>
        Public Function BeginGetProfileNAByEncryptedProfileID(ByVal Username As String, ByVal PassKey As String, ByVal EncryptedProfileID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetProfileNAByEncryptedProfileID", New Object() {Username, PassKey, EncryptedProfileID}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the result or throws.
        ''' </summary>
        Public Function EndGetProfileNAByEncryptedProfileID(ByVal asyncResult As System.IAsyncResult) As dsProfileNA
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),dsProfileNA)
        End Function

        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetProfileNAByEncryptedProfileIDAsync(ByVal Username As String, ByVal PassKey As String, ByVal EncryptedProfileID As String)
            Me.GetProfileNAByEncryptedProfileIDAsync(Username, PassKey, EncryptedProfileID, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form reporting through GetProfileNAByEncryptedProfileIDCompleted.
        ''' </summary>
        Public Overloads Sub GetProfileNAByEncryptedProfileIDAsync(ByVal Username As String, ByVal PassKey As String, ByVal EncryptedProfileID As String, ByVal userState As Object)
            ' Callback created once.
            If (Me.GetProfileNAByEncryptedProfileIDOperationCompleted Is Nothing) Then
                Me.GetProfileNAByEncryptedProfileIDOperationCompleted = AddressOf Me.OnGetProfileNAByEncryptedProfileIDOperationCompleted
            End If
            ' Same arguments as the blocking form.
            Me.InvokeAsync("GetProfileNAByEncryptedProfileID", New Object() {Username, PassKey, EncryptedProfileID}, Me.GetProfileNAByEncryptedProfileIDOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises the typed completion event.
        ''' </summary>
        Private Sub OnGetProfileNAByEncryptedProfileIDOperationCompleted(ByVal arg As Object)
            ' Skipped when nobody listens.
            If (Not (Me.GetProfileNAByEncryptedProfileIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState returns to the handler.
                RaiseEvent GetProfileNAByEncryptedProfileIDCompleted(Me, New GetProfileNAByEncryptedProfileIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Integer-ID lookup returning a dsProfileNA; the ID is sent without range checks.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetProfileNAByProfileID", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProfileNAByProfileID(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer) As dsProfileNA
            ' ProfileID is boxed as an Integer in the third slot.
            Dim results() As Object = Me.Invoke("GetProfileNAByProfileID", New Object() {Username, PassKey, ProfileID})
            ' Element 0 is cast to dsProfileNA.
            Return CType(results(0),dsProfileNA)
        End Function

        ''' <summary>
        ''' Non-blocking form.
        ''' </summary>
        Public Function BeginGetProfileNAByProfileID(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetProfileNAByProfileID", New Object() {Username, PassKey, ProfileID}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Completes the Begin call.
        ''' </summary>
        Public Function EndGetProfileNAByProfileID(ByVal asyncResult As System.IAsyncResult) As dsProfileNA
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),dsProfileNA)
        End Function

        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetProfileNAByProfileIDAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer)
            Me.GetProfileNAByProfileIDAsync(Username, PassKey, ProfileID, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form reporting through GetProfileNAByProfileIDCompleted.
        ''' </summary>
        Public Overloads Sub GetProfileNAByProfileIDAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal userState As Object)
            ' Lazy callback creation.
            If (Me.GetProfileNAByProfileIDOperationCompleted Is Nothing) Then
                Me.GetProfileNAByProfileIDOperationCompleted = AddressOf Me.OnGetProfileNAByProfileIDOperationCompleted
            End If
            ' Same arguments as the blocking call.
            Me.InvokeAsync("GetProfileNAByProfileID", New Object() {Username, PassKey, ProfileID}, Me.GetProfileNAByProfileIDOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises the typed completion event.
        ''' </summary>
        Private Sub OnGetProfileNAByProfileIDOperationCompleted(ByVal arg As Object)
            ' Only when handled.
            If (Not (Me.GetProfileNAByProfileIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled accompany the results.
                RaiseEvent GetProfileNAByProfileIDCompleted(Me, New GetProfileNAByProfileIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Requests GetProfileIDsByUserName for one ProfileUserName and returns an untyped DataSet,
        ''' so callers read its tables by name at run time.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetProfileIDsByUserName", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProfileIDsByUserName(ByVal Username As String, ByVal PassKey As String, ByVal ProfileUserName As String) As System.Data.DataSet
            ' Three strings in declared order; ProfileUserName is sent as given, with no case
            ' folding or trimming.
            Dim results() As Object = Me.Invoke("GetProfileIDsByUserName", New Object() {Username, PassKey, ProfileUserName})
            ' Element 0 is cast to DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function

        ''' <summary>
        ''' Non-blocking form.
        ''' </summary>
        Public Function BeginGetProfileIDsByUserName(ByVal Username As String, ByVal PassKey As String, ByVal ProfileUserName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetProfileIDsByUserName", New Object() {Username, PassKey, ProfileUserName}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the DataSet or throws.
        ''' </summary>
        Public Function EndGetProfileIDsByUserName(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function

        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetProfileIDsByUserNameAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileUserName As String)
            Me.GetProfileIDsByUserNameAsync(Username, PassKey, ProfileUserName, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form reporting through GetProfileIDsByUserNameCompleted.
        ''' </summary>
        Public Overloads Sub GetProfileIDsByUserNameAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileUserName As String, ByVal userState As Object)
            ' Callback built on first use.
            If (Me.GetProfileIDsByUserNameOperationCompleted Is Nothing) Then
                Me.GetProfileIDsByUserNameOperationCompleted = AddressOf Me.OnGetProfileIDsByUserNameOperationCompleted
            End If
            ' Same arguments as the blocking form.
            Me.InvokeAsync("GetProfileIDsByUserName", New Object() {Username, PassKey, ProfileUserName}, Me.GetProfileIDsByUserNameOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises the typed completion event.
        ''' </summary>
        Private Sub OnGetProfileIDsByUserNameOperationCompleted(ByVal arg As Object)
            ' Skipped without a subscriber.
            If (Not (Me.GetProfileIDsByUserNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState comes back unchanged.
                RaiseEvent GetProfileIDsByUserNameCompleted(Me, New GetProfileIDsByUserNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Requests GetRelatedProfileList for one ProfileID and returns a dsRelatedProfileList.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetRelatedProfileList", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRelatedProfileList(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer) As dsRelatedProfileList
            ' Three values in declared order.
            Dim results() As Object = Me.Invoke("GetRelatedProfileList", New Object() {Username, PassKey, ProfileID})
            ' Element 0 is cast to dsRelatedProfileList.
            Return CType(results(0),dsRelatedProfileList)
        End Function

        ''' <summary>
        ''' Non-blocking form.
        ''' </summary>
        Public Function BeginGetRelatedProfileList(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetRelatedProfileList", New Object() {Username, PassKey, ProfileID}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Completes the Begin call.
        ''' </summary>
        Public Function EndGetRelatedProfileList(ByVal asyncResult As System.IAsyncResult) As dsRelatedProfileList
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),dsRelatedProfileList)
        End Function

        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetRelatedProfileListAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer)
            Me.GetRelatedProfileListAsync(Username, PassKey, ProfileID, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form reporting through GetRelatedProfileListCompleted.
        ''' </summary>
        Public Overloads Sub GetRelatedProfileListAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal userState As Object)
            ' Lazy callback creation.
            If (Me.GetRelatedProfileListOperationCompleted Is Nothing) Then
                Me.GetRelatedProfileListOperationCompleted = AddressOf Me.OnGetRelatedProfileListOperationCompleted
            End If
            ' Same arguments as the blocking call.
            Me.InvokeAsync("GetRelatedProfileList", New Object() {Username, PassKey, ProfileID}, Me.GetRelatedProfileListOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises the typed completion event.
        ''' </summary>
        Private Sub OnGetRelatedProfileListOperationCompleted(ByVal arg As Object)
            ' Only with a handler.
            If (Not (Me.GetRelatedProfileListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled travel with the results.
                RaiseEvent GetRelatedProfileListCompleted(Me, New GetRelatedProfileListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends GetBannerAds with nine values and returns an untyped DataSet. MaxBanners, the two
        ''' Boolean switches and EntityID go out as given, and IgnoreBannerIDsCommaSeperatedList is
        ''' one string, so a caller ignoring IDs 4 and 9 passes the single text "4,9" rather than a
        ''' list.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetBannerAds", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBannerAds(ByVal Username As String, ByVal PassKey As String, ByVal Keyword As String, ByVal MaxBanners As Integer, ByVal ExactKeywordSearch As Boolean, ByVal ExcludeBannerNames As String, ByVal IgnoreWebContentImageCache As Boolean, ByVal IgnoreBannerIDsCommaSeperatedList As String, ByVal EntityID As Integer) As System.Data.DataSet
            ' Nine values in declared order; the two Boolean values sit at positions 4 and 6, so
            ' moving a parameter in the signature without moving it here sends a Boolean under a
            ' string element name.
            Dim results() As Object = Me.Invoke("GetBannerAds", New Object() {Username, PassKey, Keyword, MaxBanners, ExactKeywordSearch, ExcludeBannerNames, IgnoreWebContentImageCache, IgnoreBannerIDsCommaSeperatedList, EntityID})
            ' Element 0 is cast to DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function

        ''' <summary>
        ''' Non-blocking form taking the nine values plus callback and state.
        ''' </summary>
        Public Function BeginGetBannerAds(ByVal Username As String, ByVal PassKey As String, ByVal Keyword As String, ByVal MaxBanners As Integer, ByVal ExactKeywordSearch As Boolean, ByVal ExcludeBannerNames As String, ByVal IgnoreWebContentImageCache As Boolean, ByVal IgnoreBannerIDsCommaSeperatedList As String, ByVal EntityID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetBannerAds", New Object() {Username, PassKey, Keyword, MaxBanners, ExactKeywordSearch, ExcludeBannerNames, IgnoreWebContentImageCache, IgnoreBannerIDsCommaSeperatedList, EntityID}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the DataSet or throws the request's error.
        ''' </summary>
        Public Function EndGetBannerAds(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function

        ''' <summary>
        ''' Forwards all nine values and Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetBannerAdsAsync(ByVal Username As String, ByVal PassKey As String, ByVal Keyword As String, ByVal MaxBanners As Integer, ByVal ExactKeywordSearch As Boolean, ByVal ExcludeBannerNames As String, ByVal IgnoreWebContentImageCache As Boolean, ByVal IgnoreBannerIDsCommaSeperatedList As String, ByVal EntityID As Integer)
            Me.GetBannerAdsAsync(Username, PassKey, Keyword, MaxBanners, ExactKeywordSearch, ExcludeBannerNames, IgnoreWebContentImageCache, IgnoreBannerIDsCommaSeperatedList, EntityID, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form reporting through GetBannerAdsCompleted.
        ''' </summary>
        Public Overloads Sub GetBannerAdsAsync(ByVal Username As String, ByVal PassKey As String, ByVal Keyword As String, ByVal MaxBanners As Integer, ByVal ExactKeywordSearch As Boolean, ByVal ExcludeBannerNames As String, ByVal IgnoreWebContentImageCache As Boolean, ByVal IgnoreBannerIDsCommaSeperatedList As String, ByVal EntityID As Integer, ByVal userState As Object)
            ' Callback created once.
            If (Me.GetBannerAdsOperationCompleted Is Nothing) Then
                Me.GetBannerAdsOperationCompleted = AddressOf Me.OnGetBannerAdsOperationCompleted
            End If
            ' Same nine arguments in the same order as the blocking call.
            Me.InvokeAsync("GetBannerAds", New Object() {Username, PassKey, Keyword, MaxBanners, ExactKeywordSearch, ExcludeBannerNames, IgnoreWebContentImageCache, IgnoreBannerIDsCommaSeperatedList, EntityID}, Me.GetBannerAdsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises the typed completion event.
        ''' </summary>
        Private Sub OnGetBannerAdsOperationCompleted(ByVal arg As Object)
            ' Skipped when nobody subscribes.
            If (Not (Me.GetBannerAdsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataSet, if any, is in Results; Error and Cancelled say whether to trust it.
                RaiseEvent GetBannerAdsCompleted(Me, New GetBannerAdsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Public entry point for stopping an Async call: it forwards userState to the base class,
        ''' which matches it against the pending calls recorded by InvokeAsync; a cancelled call
        ''' still raises its Completed event, with Cancelled set to True.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Decides whether a URL counts as a local endpoint for the credential rules in the
        ''' constructor and the Url setter: True only when the host is "localhost" in any letter
        ''' case and the port is 1024 or higher. A local address written as a numeric IP fails the
        ''' host test and counts as non-local.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing URL is treated as non-local, which is what the constructor relies on
            ' before any URL has been stored.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes the Uri constructor throw UriFormatException, so
            ' such a value assigned to Url fails here before it is stored.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' The host test is an ordinal, case-insensitive compare against "localHost", so
            ' "LOCALHOST" matches; a URL with no explicit port takes the scheme's default, 80 for
            ' http, which fails the port test.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Both tests passed, for example localhost on port 8080.
                Return true
            End If
            ' Any other host, or localhost on a port below 1024, counts as non-local.
            Return false
        End Function
    End Class

End Namespace
