' Wraps a remote SOAP web service so its operations can be called as ordinary methods. Each
' operation has one shape: a blocking function hands its arguments to the base class Invoke and
' casts the first returned value, while two XxxAsync overloads send the same request through
' InvokeAsync and a private OnXxxOperationCompleted handler later raises the matching XxxCompleted
' event. Per-operation callback fields are filled lazily and reused. The endpoint comes from
' application settings, and the shadowing Url and UseDefaultCredentials properties share a flag
' that decides whether the process's default credentials stay on after the endpoint leaves a local
' server.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ws_WCExternalService
    
    ''' <summary>
    ''' The binding name and namespace tie every operation below to one SOAP binding, and each
    ''' method's own namespace arguments repeat the same namespace. DebuggerStepThrough makes the
    ''' debugger step over these members rather than into them, so breakpoints belong in calling
    ''' code. DesignerCategory("code") makes the IDE open the class in code view rather than a
    ''' component designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WCExternalServiceSoap", [Namespace]:="http://www.syvatix.com/")>  _
    Public Class WCExternalService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each SendOrPostCallback field holds the delegate that the base class calls when one
        ''' asynchronous request finishes. All of them start as Nothing and are filled by the first
        ''' matching XxxAsync call, then reused for every later call on the same instance, so
        ''' several outstanding requests of one operation share a single delegate and are told apart
        ''' only by their userState.
        ''' </summary>
        Private EncryptOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DecryptOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RecordReferralOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSystemReferralTypesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetProfileIDFromPortalLoginOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateInvoiceTrackingInformationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateProspectsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateMembersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateProfilesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateProspectsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The long operation names carry through unchanged into the field, the event, the handler
        ''' and the wire action, so a rename has to touch all four places together or the
        ''' asynchronous path stops raising its event.
        ''' </summary>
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
        ''' True once a caller has set UseDefaultCredentials through the shadowing property, or when
        ''' the configured endpoint was not local at construction. It is False only when the
        ''' constructor switched default credentials on by itself. The Url setter reads it to decide
        ''' whether it may switch them off again, and nothing after the constructor sets it back to
        ''' False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Builds the proxy against the configured endpoint and picks the initial credential mode
        ''' from that endpoint alone. No network traffic happens here; the first request is sent by
        ''' the first Invoke or InvokeAsync call.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' The assignment goes through the shadowing Url setter below, not straight to the base
            ' property, so the setter's credential check runs here too. At this point the explicit
            ' flag still holds its default of False.
            Me.Url = My.MySettings.Default.BelreNo_ws_WCExternalService_WCExternalService
            ' Local here means a localhost host on a port of 1024 or higher. For example,
            ' localhost on port 8080 takes the first branch and turns default credentials on,
            ' while localhost on port 80, or any other host name on any port, takes the second.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowing setter, which also sets the flag to True. The
                ' next line must come after it: if the two were swapped, the flag would end up
                ' True and a later move to a remote URL would never switch the credentials back
                ' off.
                Me.UseDefaultCredentials = true
                ' Marks the credential choice as automatic, so the Url setter may undo it when the
                ' endpoint later moves to a non-local address.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the credential setting is left at the base default and
                ' treated as explicit, so later Url changes never alter it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than Overrides, so the credential logic runs only when the caller's
        ''' reference is typed as this class. Code that holds the instance as SoapHttpClientProtocol
        ''' or WebClientProtocol calls the base property directly and bypasses the check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current URL is local, the local credential
                ' choice was automatic, and the new URL is not local. For example, localhost on
                ' port 8080 with the flag False, moved to a remote host on port 80, turns default
                ' credentials off. Moving from port 8080 to port 9090 on localhost, or after any
                ' caller assignment to UseDefaultCredentials, changes nothing. The old URL is read
                ' from MyBase before the assignment below, so this check has to stay ahead of it.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Written to MyBase rather than Me so the shadowing setter is skipped and the
                    ' flag stays False. The switch still counts as automatic, and no later path
                    ' turns default credentials back on when the URL returns to a local one.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored only after the credential check, because that check has to compare the
                ' old endpoint with the new one. Every later Invoke and InvokeAsync call sends its
                ' request to this address.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so caller assignments can be recorded. Like Url, it is reached
        ''' only through a reference typed as this class.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment, False included, counts as an explicit choice. From then on the
                ' Url setter leaves the credentials alone for the life of the instance, because
                ' only the constructor ever clears this flag.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' VB backs each Public Event with a hidden field named after the event plus "Event", and
        ''' the matching OnXxxOperationCompleted handler tests that field. Handlers run when the
        ''' base class posts the completion through the operation's SendOrPostCallback. Under the
        ''' event-based asynchronous pattern that post goes to the synchronization context captured
        ''' when XxxAsync was called, so in a UI application they run on the UI thread.
        ''' </summary>
        Public Event EncryptCompleted As EncryptCompletedEventHandler
        
        Public Event DecryptCompleted As DecryptCompletedEventHandler
        
        Public Event RecordReferralCompleted As RecordReferralCompletedEventHandler
        
        Public Event GetSystemReferralTypesCompleted As GetSystemReferralTypesCompletedEventHandler
        
        Public Event GetProfileIDFromPortalLoginCompleted As GetProfileIDFromPortalLoginCompletedEventHandler
        
        Public Event UpdateInvoiceTrackingInformationCompleted As UpdateInvoiceTrackingInformationCompletedEventHandler
        
        ''' <summary>
        ''' The typed arguments for this event are built from the raw Results array, Error,
        ''' Cancelled and UserState. A handler should check Error and Cancelled before touching
        ''' results, because on failure no returned value exists.
        ''' </summary>
        Public Event CreateProspectsCompleted As CreateProspectsCompletedEventHandler
        
        Public Event CreateMembersCompleted As CreateMembersCompletedEventHandler
        
        Public Event CreateProfilesCompleted As CreateProfilesCompletedEventHandler
        
        Public Event UpdateProspectsCompleted As UpdateProspectsCompletedEventHandler
        
        Public Event UpdateProspectsWithoutUpdatingUsernameAndPasswordFieldsCompleted As UpdateProspectsWithoutUpdatingUsernameAndPasswordFieldsCompletedEventHandler
        
        Public Event UpdateMembersCompleted As UpdateMembersCompletedEventHandler
        
        Public Event UpdateMembersWithoutUpdatingUsernameAndPasswordFieldsCompleted As UpdateMembersWithoutUpdatingUsernameAndPasswordFieldsCompletedEventHandler
        
        Public Event UpdateProfilesCompleted As UpdateProfilesCompletedEventHandler
        
        Public Event UpdateProfilesWithoutUpdatingUsernameAndPasswordFieldsCompleted As UpdateProfilesWithoutUpdatingUsernameAndPasswordFieldsCompletedEventHandler
        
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
        ''' The last completion event; it follows the same rules as the others, and an operation
        ''' added to the service needs its own field, event, handler and EventArgs type in the same
        ''' pattern.
        ''' </summary>
        Public Event GetBannerAdsCompleted As GetBannerAdsCompletedEventHandler
        
        ''' <summary>
        ''' Document/literal with Wrapped parameters: the request body is one element named after
        ''' the operation in the given namespace, holding one child element per parameter named
        ''' exactly as the VB parameter. Renaming Username, PassKey or StringToEncrypt therefore
        ''' changes the XML the server receives. The first string is sent as the SOAP action header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/Encrypt", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Encrypt(ByVal Username As String, ByVal PassKey As String, ByVal StringToEncrypt As String) As String
            ' Invoke looks up this method's SOAP metadata by the string "Encrypt", so that string
            ' has to match the VB method name. The object array is matched to the parameters by
            ' position. The call blocks until the response arrives; a SOAP fault from the server
            ' surfaces as a SoapException and a transport failure as a WebException.
            Dim results() As Object = Me.Invoke("Encrypt", New Object() {Username, PassKey, StringToEncrypt})
            ' results(0) holds the single return element. A nil or missing value comes back as
            ' Nothing, which CType passes through for a String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This overload supplies Nothing as userState, so a completion handler cannot tell
        ''' overlapping Encrypt calls apart by state and the call cannot be singled out later
        ''' through CancelAsync.
        ''' </summary>
        Public Overloads Sub EncryptAsync(ByVal Username As String, ByVal PassKey As String, ByVal StringToEncrypt As String)
            Me.EncryptAsync(Username, PassKey, StringToEncrypt, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState travels to the base class unchanged and comes back in the event arguments.
        ''' It is also the key CancelAsync uses to find this particular request, so it should be an
        ''' object unique to the call.
        ''' </summary>
        Public Overloads Sub EncryptAsync(ByVal Username As String, ByVal PassKey As String, ByVal StringToEncrypt As String, ByVal userState As Object)
            ' Creates the completion delegate once per instance. Later calls find it already set
            ' and reuse it, so no new delegate is made for each request.
            If (Me.EncryptOperationCompleted Is Nothing) Then
                Me.EncryptOperationCompleted = AddressOf Me.OnEncryptOperationCompleted
            End If
            ' Returns as soon as the request is queued. The outcome, including any exception,
            ' reaches the program only through OnEncryptOperationCompleted and then the
            ' EncryptCompleted event; nothing is thrown from here for a server-side failure.
            Me.InvokeAsync("Encrypt", New Object() {Username, PassKey, StringToEncrypt}, Me.EncryptOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called by the base class with an InvokeCompletedEventArgs boxed as Object, because
        ''' SendOrPostCallback takes a single Object argument.
        ''' </summary>
        Private Sub OnEncryptOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the outcome is dropped: results, errors and cancellations
            ' of this call are reported nowhere else. Testing the hidden field first also avoids
            ' the cast and the allocation when nobody is listening.
            If (Not (Me.EncryptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array, Error, Cancelled flag and UserState are forwarded
                ' unchanged into EncryptCompletedEventArgs, with this proxy as the sender.
                RaiseEvent EncryptCompleted(Me, New EncryptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding as Encrypt, and the third parameter keeps the name StringToEncrypt, so the
        ''' value sent here travels in an element of that name even though it goes to the Decrypt
        ''' operation. Renaming the parameter would change the element and break the match with the
        ''' server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/Decrypt", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Decrypt(ByVal Username As String, ByVal PassKey As String, ByVal StringToEncrypt As String) As String
            ' The argument order Username, PassKey, StringToEncrypt mirrors the signature;
            ' swapping two entries in the array would put each value inside the other's element,
            ' because element names come from parameter positions, not from the values.
            Dim results() As Object = Me.Invoke("Decrypt", New Object() {Username, PassKey, StringToEncrypt})
            ' A nil result becomes Nothing rather than an empty string, so callers comparing with
            ' "" need to allow for both.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DecryptAsync(ByVal Username As String, ByVal PassKey As String, ByVal StringToEncrypt As String)
            Me.DecryptAsync(Username, PassKey, StringToEncrypt, Nothing)
        End Sub
        
        ''' <summary>
        ''' Every Decrypt request started on this instance ends in OnDecryptOperationCompleted; only
        ''' userState separates them when several are outstanding at once.
        ''' </summary>
        Public Overloads Sub DecryptAsync(ByVal Username As String, ByVal PassKey As String, ByVal StringToEncrypt As String, ByVal userState As Object)
            If (Me.DecryptOperationCompleted Is Nothing) Then
                Me.DecryptOperationCompleted = AddressOf Me.OnDecryptOperationCompleted
            End If
            ' The request is sent in the background and this method returns at once; the result,
            ' or the error, arrives later through the DecryptCompleted event.
            Me.InvokeAsync("Decrypt", New Object() {Username, PassKey, StringToEncrypt}, Me.DecryptOperationCompleted, userState)
        End Sub
        
        Private Sub OnDecryptOperationCompleted(ByVal arg As Object)
            ' When no handler is attached the result is discarded, so a caller using only
            ' DecryptAsync must subscribe before starting the call or it may miss a fast
            ' completion.
            If (Not (Me.DecryptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DecryptCompleted(Me, New DecryptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Ten parameters, mixing String, Date, Boolean and Integer. Each becomes a child element
        ''' named after the parameter, and under XML serialization ReferralDate travels as an
        ''' xs:dateTime text value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/RecordReferral", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecordReferral(ByVal PassKey As String, ByVal ReferralType As String, ByVal ReferralDate As Date, ByVal Username As String, ByVal PageNameWithExtension As String, ByVal MembersOnlyReferral As Boolean, ByVal ProfileID As Integer, ByVal EventID As Integer, ByVal ListingID As Integer, ByVal Notes As String) As Boolean
            ' Unlike most operations here, PassKey comes first and Username fourth. The array has
            ' to follow that exact order: writing Username first, as the other operations do,
            ' would send the username inside the PassKey element. Value-type arguments such as
            ' ProfileID, EventID and ListingID are boxed into the Object array.
            Dim results() As Object = Me.Invoke("RecordReferral", New Object() {PassKey, ReferralType, ReferralDate, Username, PageNameWithExtension, MembersOnlyReferral, ProfileID, EventID, ListingID, Notes})
            ' CType on a nil result gives False for a Boolean, so a missing value and a refused
            ' referral look the same to the caller.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Convenience overload that forwards with Nothing as userState; the ten arguments pass
        ''' through in the same order.
        ''' </summary>
        Public Overloads Sub RecordReferralAsync(ByVal PassKey As String, ByVal ReferralType As String, ByVal ReferralDate As Date, ByVal Username As String, ByVal PageNameWithExtension As String, ByVal MembersOnlyReferral As Boolean, ByVal ProfileID As Integer, ByVal EventID As Integer, ByVal ListingID As Integer, ByVal Notes As String)
            Me.RecordReferralAsync(PassKey, ReferralType, ReferralDate, Username, PageNameWithExtension, MembersOnlyReferral, ProfileID, EventID, ListingID, Notes, Nothing)
        End Sub
        
        ''' <summary>
        ''' The full overload: the ten values plus a userState that comes back in
        ''' RecordReferralCompletedEventArgs and identifies the request for CancelAsync.
        ''' </summary>
        Public Overloads Sub RecordReferralAsync(ByVal PassKey As String, ByVal ReferralType As String, ByVal ReferralDate As Date, ByVal Username As String, ByVal PageNameWithExtension As String, ByVal MembersOnlyReferral As Boolean, ByVal ProfileID As Integer, ByVal EventID As Integer, ByVal ListingID As Integer, ByVal Notes As String, ByVal userState As Object)
            If (Me.RecordReferralOperationCompleted Is Nothing) Then
                Me.RecordReferralOperationCompleted = AddressOf Me.OnRecordReferralOperationCompleted
            End If
            ' The ten values are packed in the same order as in RecordReferral; keeping the
            ' synchronous and asynchronous arrays identical matters because both go through the
            ' same method metadata.
            Me.InvokeAsync("RecordReferral", New Object() {PassKey, ReferralType, ReferralDate, Username, PageNameWithExtension, MembersOnlyReferral, ProfileID, EventID, ListingID, Notes}, Me.RecordReferralOperationCompleted, userState)
        End Sub
        
        Private Sub OnRecordReferralOperationCompleted(ByVal arg As Object)
            ' With no subscriber the Boolean outcome and any error are lost; the call still
            ' reaches the server.
            If (Not (Me.RecordReferralCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RecordReferralCompleted(Me, New RecordReferralCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns an untyped DataSet. A DataSet crosses the wire as its schema followed by its
        ''' data, so the client rebuilds tables and columns from whatever the server describes,
        ''' without a fixed layout known in advance.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetSystemReferralTypes", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSystemReferralTypes(ByVal Username As String, ByVal PassKey As String) As DataSet
            ' Only two arguments, Username then PassKey; the array length has to match the
            ' parameter count or Invoke cannot map the values to elements.
            Dim results() As Object = Me.Invoke("GetSystemReferralTypes", New Object() {Username, PassKey})
            ' The cast succeeds only if the deserialized object is a DataSet; a nil result gives
            ' Nothing, so callers should test for Nothing before reading tables.
            Return CType(results(0),DataSet)
        End Function
        
        Public Overloads Sub GetSystemReferralTypesAsync(ByVal Username As String, ByVal PassKey As String)
            Me.GetSystemReferralTypesAsync(Username, PassKey, Nothing)
        End Sub
        
        Public Overloads Sub GetSystemReferralTypesAsync(ByVal Username As String, ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetSystemReferralTypesOperationCompleted Is Nothing) Then
                Me.GetSystemReferralTypesOperationCompleted = AddressOf Me.OnGetSystemReferralTypesOperationCompleted
            End If
            ' Same pattern with only the two credential arguments; the DataSet result arrives
            ' later inside GetSystemReferralTypesCompletedEventArgs.
            Me.InvokeAsync("GetSystemReferralTypes", New Object() {Username, PassKey}, Me.GetSystemReferralTypesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSystemReferralTypesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSystemReferralTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSystemReferralTypesCompleted(Me, New GetSystemReferralTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Carries two sets of credentials: Username and PassKey for the service call itself, then
        ''' WC_PortalUsername and WC_PortalPassword for the lookup. Each is sent as a separate child
        ''' element named after its parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetProfileIDFromPortalLogin", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProfileIDFromPortalLogin(ByVal Username As String, ByVal PassKey As String, ByVal WC_PortalUsername As String, ByVal WC_PortalPassword As String) As Integer
            ' The order is service credentials first, portal credentials second; reversing the
            ' pairs would send the portal login in the Username and PassKey elements.
            Dim results() As Object = Me.Invoke("GetProfileIDFromPortalLogin", New Object() {Username, PassKey, WC_PortalUsername, WC_PortalPassword})
            ' CType(Nothing, Integer) yields 0, so a nil result is indistinguishable from a
            ' returned 0.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub GetProfileIDFromPortalLoginAsync(ByVal Username As String, ByVal PassKey As String, ByVal WC_PortalUsername As String, ByVal WC_PortalPassword As String)
            Me.GetProfileIDFromPortalLoginAsync(Username, PassKey, WC_PortalUsername, WC_PortalPassword, Nothing)
        End Sub
        
        Public Overloads Sub GetProfileIDFromPortalLoginAsync(ByVal Username As String, ByVal PassKey As String, ByVal WC_PortalUsername As String, ByVal WC_PortalPassword As String, ByVal userState As Object)
            If (Me.GetProfileIDFromPortalLoginOperationCompleted Is Nothing) Then
                Me.GetProfileIDFromPortalLoginOperationCompleted = AddressOf Me.OnGetProfileIDFromPortalLoginOperationCompleted
            End If
            ' The four strings are packed in the same order as the synchronous call; the Integer
            ' result comes back later in the event arguments' raw Results.
            Me.InvokeAsync("GetProfileIDFromPortalLogin", New Object() {Username, PassKey, WC_PortalUsername, WC_PortalPassword}, Me.GetProfileIDFromPortalLoginOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProfileIDFromPortalLoginOperationCompleted(ByVal arg As Object)
            ' Results for this operation arrive only through GetProfileIDFromPortalLoginCompleted;
            ' with no subscriber nothing is delivered.
            If (Not (Me.GetProfileIDFromPortalLoginCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetProfileIDFromPortalLoginCompleted(Me, New GetProfileIDFromPortalLoginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' InvoiceNumber is an Integer and SentDate a Date; both are written as XML values of their
        ''' types. TrackingNumber and SentBy are plain strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/UpdateInvoiceTrackingInformation", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateInvoiceTrackingInformation(ByVal Username As String, ByVal PassKey As String, ByVal InvoiceNumber As Integer, ByVal SentDate As Date, ByVal TrackingNumber As String, ByVal SentBy As String) As Boolean
            ' Six values in signature order; InvoiceNumber and SentDate are boxed value types
            ' inside the Object array.
            Dim results() As Object = Me.Invoke("UpdateInvoiceTrackingInformation", New Object() {Username, PassKey, InvoiceNumber, SentDate, TrackingNumber, SentBy})
            ' A nil response becomes False through CType, the same value as an explicit False from
            ' the server.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub UpdateInvoiceTrackingInformationAsync(ByVal Username As String, ByVal PassKey As String, ByVal InvoiceNumber As Integer, ByVal SentDate As Date, ByVal TrackingNumber As String, ByVal SentBy As String)
            Me.UpdateInvoiceTrackingInformationAsync(Username, PassKey, InvoiceNumber, SentDate, TrackingNumber, SentBy, Nothing)
        End Sub
        
        Public Overloads Sub UpdateInvoiceTrackingInformationAsync(ByVal Username As String, ByVal PassKey As String, ByVal InvoiceNumber As Integer, ByVal SentDate As Date, ByVal TrackingNumber As String, ByVal SentBy As String, ByVal userState As Object)
            If (Me.UpdateInvoiceTrackingInformationOperationCompleted Is Nothing) Then
                Me.UpdateInvoiceTrackingInformationOperationCompleted = AddressOf Me.OnUpdateInvoiceTrackingInformationOperationCompleted
            End If
            ' The asynchronous form packs the same six values; userState comes back untouched in
            ' UpdateInvoiceTrackingInformationCompletedEventArgs.
            Me.InvokeAsync("UpdateInvoiceTrackingInformation", New Object() {Username, PassKey, InvoiceNumber, SentDate, TrackingNumber, SentBy}, Me.UpdateInvoiceTrackingInformationOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateInvoiceTrackingInformationOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateInvoiceTrackingInformationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateInvoiceTrackingInformationCompleted(Me, New UpdateInvoiceTrackingInformationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a whole dsProfile object as one parameter, serialized as a single Prospects
        ''' element; its contents are produced by that type's own serialization, not by this class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/CreateProspects", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateProspects(ByVal Username As String, ByVal PassKey As String, ByVal Prospects As dsProfile) As Integer()
            ' The dsProfile reference is placed in the array as-is; serialization reads it when
            ' the request is written.
            Dim results() As Object = Me.Invoke("CreateProspects", New Object() {Username, PassKey, Prospects})
            ' Returns an Integer array; a nil result becomes Nothing, so callers should check for
            ' Nothing before reading Length or indexing.
            Return CType(results(0),Integer())
        End Function
        
        Public Overloads Sub CreateProspectsAsync(ByVal Username As String, ByVal PassKey As String, ByVal Prospects As dsProfile)
            Me.CreateProspectsAsync(Username, PassKey, Prospects, Nothing)
        End Sub
        
        Public Overloads Sub CreateProspectsAsync(ByVal Username As String, ByVal PassKey As String, ByVal Prospects As dsProfile, ByVal userState As Object)
            If (Me.CreateProspectsOperationCompleted Is Nothing) Then
                Me.CreateProspectsOperationCompleted = AddressOf Me.OnCreateProspectsOperationCompleted
            End If
            ' Unlike the synchronous form, the dsProfile may be read after this method returns,
            ' while the request is being written, so the caller should not modify it until the
            ' completion event fires.
            Me.InvokeAsync("CreateProspects", New Object() {Username, PassKey, Prospects}, Me.CreateProspectsOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateProspectsOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateProspectsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateProspectsCompleted(Me, New CreateProspectsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as CreateProspects, but the parameter is named Members, so the element sent
        ''' is Members, not Prospects; the server tells the two operations apart by action and
        ''' element names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/CreateMembers", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateMembers(ByVal Username As String, ByVal PassKey As String, ByVal Members As dsProfile) As Integer()
            ' Username, PassKey, Members in that order; a missing argument would shift the later
            ' ones into the wrong elements.
            Dim results() As Object = Me.Invoke("CreateMembers", New Object() {Username, PassKey, Members})
            ' The Integer array comes back through the same CType pattern; Nothing is possible
            ' when the response carries no value.
            Return CType(results(0),Integer())
        End Function
        
        Public Overloads Sub CreateMembersAsync(ByVal Username As String, ByVal PassKey As String, ByVal Members As dsProfile)
            Me.CreateMembersAsync(Username, PassKey, Members, Nothing)
        End Sub
        
        Public Overloads Sub CreateMembersAsync(ByVal Username As String, ByVal PassKey As String, ByVal Members As dsProfile, ByVal userState As Object)
            If (Me.CreateMembersOperationCompleted Is Nothing) Then
                Me.CreateMembersOperationCompleted = AddressOf Me.OnCreateMembersOperationCompleted
            End If
            ' Queues the CreateMembers request; the returned Integer array appears only in the
            ' CreateMembersCompleted event arguments.
            Me.InvokeAsync("CreateMembers", New Object() {Username, PassKey, Members}, Me.CreateMembersOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateMembersOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateMembersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateMembersCompleted(Me, New CreateMembersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The third operation taking a dsProfile, with the element named Profiles; like the other
        ''' two it returns an Integer array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/CreateProfiles", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateProfiles(ByVal Username As String, ByVal PassKey As String, ByVal Profiles As dsProfile) As Integer()
            ' Invoke resolves "CreateProfiles" against this method, so renaming the VB method
            ' without changing the string, or the reverse, makes the call fail at run time, not at
            ' compile time.
            Dim results() As Object = Me.Invoke("CreateProfiles", New Object() {Username, PassKey, Profiles})
            Return CType(results(0),Integer())
        End Function
        
        Public Overloads Sub CreateProfilesAsync(ByVal Username As String, ByVal PassKey As String, ByVal Profiles As dsProfile)
            Me.CreateProfilesAsync(Username, PassKey, Profiles, Nothing)
        End Sub
        
        Public Overloads Sub CreateProfilesAsync(ByVal Username As String, ByVal PassKey As String, ByVal Profiles As dsProfile, ByVal userState As Object)
            If (Me.CreateProfilesOperationCompleted Is Nothing) Then
                Me.CreateProfilesOperationCompleted = AddressOf Me.OnCreateProfilesOperationCompleted
            End If
            ' The completion callback for this operation is created once and reused; the dsProfile
            ' passed here should stay unchanged until CreateProfilesCompleted is raised.
            Me.InvokeAsync("CreateProfiles", New Object() {Username, PassKey, Profiles}, Me.CreateProfilesOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateProfilesOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateProfilesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateProfilesCompleted(Me, New CreateProfilesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Update counterpart of CreateProspects: the same dsProfile parameter named Prospects, but
        ''' it returns a single Boolean instead of an Integer array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/UpdateProspects", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateProspects(ByVal Username As String, ByVal PassKey As String, ByVal Prospects As dsProfile) As Boolean
            ' The three arguments follow the same positions as CreateProspects, so the two calls
            ' differ on the wire only by action and operation element name.
            Dim results() As Object = Me.Invoke("UpdateProspects", New Object() {Username, PassKey, Prospects})
            ' A nil response gives False, so a caller cannot tell a failed update from a missing
            ' value without checking for a SOAP fault.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub UpdateProspectsAsync(ByVal Username As String, ByVal PassKey As String, ByVal Prospects As dsProfile)
            Me.UpdateProspectsAsync(Username, PassKey, Prospects, Nothing)
        End Sub
        
        Public Overloads Sub UpdateProspectsAsync(ByVal Username As String, ByVal PassKey As String, ByVal Prospects As dsProfile, ByVal userState As Object)
            If (Me.UpdateProspectsOperationCompleted Is Nothing) Then
                Me.UpdateProspectsOperationCompleted = AddressOf Me.OnUpdateProspectsOperationCompleted
            End If
            Me.InvokeAsync("UpdateProspects", New Object() {Username, PassKey, Prospects}, Me.UpdateProspectsOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateProspectsOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateProspectsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateProspectsCompleted(Me, New UpdateProspectsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action string is split over two lines and joined with &amp;; both halves
        ''' together must still equal the operation name exactly, or the server will not recognize
        ''' the action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/UpdateProspectsWithoutUpdatingUsernameAndPasswordFiel"& _ 
            "ds", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateProspectsWithoutUpdatingUsernameAndPasswordFields(ByVal Username As String, ByVal PassKey As String, ByVal Prospects As dsProfile) As Boolean
            ' The method-name string passed to Invoke is written in one piece, unlike the
            ' attribute; it too must match the VB method name.
            Dim results() As Object = Me.Invoke("UpdateProspectsWithoutUpdatingUsernameAndPasswordFields", New Object() {Username, PassKey, Prospects})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub UpdateProspectsWithoutUpdatingUsernameAndPasswordFieldsAsync(ByVal Username As String, ByVal PassKey As String, ByVal Prospects As dsProfile)
            Me.UpdateProspectsWithoutUpdatingUsernameAndPasswordFieldsAsync(Username, PassKey, Prospects, Nothing)
        End Sub
        
        Public Overloads Sub UpdateProspectsWithoutUpdatingUsernameAndPasswordFieldsAsync(ByVal Username As String, ByVal PassKey As String, ByVal Prospects As dsProfile, ByVal userState As Object)
            If (Me.UpdateProspectsWithoutUpdatingUsernameAndPasswordFieldsOperationCompleted Is Nothing) Then
                Me.UpdateProspectsWithoutUpdatingUsernameAndPasswordFieldsOperationCompleted = AddressOf Me.OnUpdateProspectsWithoutUpdatingUsernameAndPasswordFieldsOperationCompleted
            End If
            ' Same three values as UpdateProspects; only the operation name, and so the
            ' server-side handling, differs.
            Me.InvokeAsync("UpdateProspectsWithoutUpdatingUsernameAndPasswordFields", New Object() {Username, PassKey, Prospects}, Me.UpdateProspectsWithoutUpdatingUsernameAndPasswordFieldsOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateProspectsWithoutUpdatingUsernameAndPasswordFieldsOperationCompleted(ByVal arg As Object)
            ' The outcome goes only to handlers of the long-named event; code subscribed to
            ' UpdateProspectsCompleted is not notified of this operation.
            If (Not (Me.UpdateProspectsWithoutUpdatingUsernameAndPasswordFieldsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateProspectsWithoutUpdatingUsernameAndPasswordFieldsCompleted(Me, New UpdateProspectsWithoutUpdatingUsernameAndPasswordFieldsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Members element carrying a dsProfile; the Boolean result follows the same nil-to-False
        ''' rule as the other updates.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/UpdateMembers", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateMembers(ByVal Username As String, ByVal PassKey As String, ByVal Members As dsProfile) As Boolean
            ' Username, PassKey, Members in signature order; the same layout is used by the
            ' asynchronous form below.
            Dim results() As Object = Me.Invoke("UpdateMembers", New Object() {Username, PassKey, Members})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub UpdateMembersAsync(ByVal Username As String, ByVal PassKey As String, ByVal Members As dsProfile)
            Me.UpdateMembersAsync(Username, PassKey, Members, Nothing)
        End Sub
        
        Public Overloads Sub UpdateMembersAsync(ByVal Username As String, ByVal PassKey As String, ByVal Members As dsProfile, ByVal userState As Object)
            If (Me.UpdateMembersOperationCompleted Is Nothing) Then
                Me.UpdateMembersOperationCompleted = AddressOf Me.OnUpdateMembersOperationCompleted
            End If
            ' Queues UpdateMembers; only UpdateMembersCompleted receives the outcome.
            Me.InvokeAsync("UpdateMembers", New Object() {Username, PassKey, Members}, Me.UpdateMembersOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateMembersOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateMembersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateMembersCompleted(Me, New UpdateMembersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' As with the prospects variant, the action string is split over two lines, here breaking
        ''' before the final "s"; both parts must stay together.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/UpdateMembersWithoutUpdatingUsernameAndPasswordField"& _ 
            "s", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateMembersWithoutUpdatingUsernameAndPasswordFields(ByVal Username As String, ByVal PassKey As String, ByVal Members As dsProfile) As Boolean
            ' Sends the same three values as UpdateMembers under a different operation name; the
            ' server, not this client, decides which fields are left unchanged.
            Dim results() As Object = Me.Invoke("UpdateMembersWithoutUpdatingUsernameAndPasswordFields", New Object() {Username, PassKey, Members})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub UpdateMembersWithoutUpdatingUsernameAndPasswordFieldsAsync(ByVal Username As String, ByVal PassKey As String, ByVal Members As dsProfile)
            Me.UpdateMembersWithoutUpdatingUsernameAndPasswordFieldsAsync(Username, PassKey, Members, Nothing)
        End Sub
        
        Public Overloads Sub UpdateMembersWithoutUpdatingUsernameAndPasswordFieldsAsync(ByVal Username As String, ByVal PassKey As String, ByVal Members As dsProfile, ByVal userState As Object)
            If (Me.UpdateMembersWithoutUpdatingUsernameAndPasswordFieldsOperationCompleted Is Nothing) Then
                Me.UpdateMembersWithoutUpdatingUsernameAndPasswordFieldsOperationCompleted = AddressOf Me.OnUpdateMembersWithoutUpdatingUsernameAndPasswordFieldsOperationCompleted
            End If
            ' The asynchronous form reuses its own lazily created callback field, separate from
            ' UpdateMembers, so the two operations never share completion handling.
            Me.InvokeAsync("UpdateMembersWithoutUpdatingUsernameAndPasswordFields", New Object() {Username, PassKey, Members}, Me.UpdateMembersWithoutUpdatingUsernameAndPasswordFieldsOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateMembersWithoutUpdatingUsernameAndPasswordFieldsOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateMembersWithoutUpdatingUsernameAndPasswordFieldsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateMembersWithoutUpdatingUsernameAndPasswordFieldsCompleted(Me, New UpdateMembersWithoutUpdatingUsernameAndPasswordFieldsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Profiles element carrying a dsProfile; the Boolean result maps nil to False.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/UpdateProfiles", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateProfiles(ByVal Username As String, ByVal PassKey As String, ByVal Profiles As dsProfile) As Boolean
            ' Three values in signature order; the dsProfile reference is read when the request is
            ' written.
            Dim results() As Object = Me.Invoke("UpdateProfiles", New Object() {Username, PassKey, Profiles})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub UpdateProfilesAsync(ByVal Username As String, ByVal PassKey As String, ByVal Profiles As dsProfile)
            Me.UpdateProfilesAsync(Username, PassKey, Profiles, Nothing)
        End Sub
        
        Public Overloads Sub UpdateProfilesAsync(ByVal Username As String, ByVal PassKey As String, ByVal Profiles As dsProfile, ByVal userState As Object)
            If (Me.UpdateProfilesOperationCompleted Is Nothing) Then
                Me.UpdateProfilesOperationCompleted = AddressOf Me.OnUpdateProfilesOperationCompleted
            End If
            ' The request is queued and returns immediately; callers should keep the dsProfile
            ' unchanged until UpdateProfilesCompleted fires.
            Me.InvokeAsync("UpdateProfiles", New Object() {Username, PassKey, Profiles}, Me.UpdateProfilesOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateProfilesOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateProfilesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateProfilesCompleted(Me, New UpdateProfilesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The third operation whose action string is joined from two pieces; the pieces end and
        ''' begin mid-word, so edits must keep the joined text exact.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/UpdateProfilesWithoutUpdatingUsernameAndPasswordFiel"& _ 
            "ds", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateProfilesWithoutUpdatingUsernameAndPasswordFields(ByVal Username As String, ByVal PassKey As String, ByVal Profiles As dsProfile) As Boolean
            ' Same argument layout as UpdateProfiles; only the operation name differs.
            Dim results() As Object = Me.Invoke("UpdateProfilesWithoutUpdatingUsernameAndPasswordFields", New Object() {Username, PassKey, Profiles})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub UpdateProfilesWithoutUpdatingUsernameAndPasswordFieldsAsync(ByVal Username As String, ByVal PassKey As String, ByVal Profiles As dsProfile)
            Me.UpdateProfilesWithoutUpdatingUsernameAndPasswordFieldsAsync(Username, PassKey, Profiles, Nothing)
        End Sub
        
        Public Overloads Sub UpdateProfilesWithoutUpdatingUsernameAndPasswordFieldsAsync(ByVal Username As String, ByVal PassKey As String, ByVal Profiles As dsProfile, ByVal userState As Object)
            If (Me.UpdateProfilesWithoutUpdatingUsernameAndPasswordFieldsOperationCompleted Is Nothing) Then
                Me.UpdateProfilesWithoutUpdatingUsernameAndPasswordFieldsOperationCompleted = AddressOf Me.OnUpdateProfilesWithoutUpdatingUsernameAndPasswordFieldsOperationCompleted
            End If
            ' Completion of this long-named operation flows through its own callback and event
            ' only.
            Me.InvokeAsync("UpdateProfilesWithoutUpdatingUsernameAndPasswordFields", New Object() {Username, PassKey, Profiles}, Me.UpdateProfilesWithoutUpdatingUsernameAndPasswordFieldsOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateProfilesWithoutUpdatingUsernameAndPasswordFieldsOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateProfilesWithoutUpdatingUsernameAndPasswordFieldsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateProfilesWithoutUpdatingUsernameAndPasswordFieldsCompleted(Me, New UpdateProfilesWithoutUpdatingUsernameAndPasswordFieldsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends two pairs of credentials, service then profile, and returns a dsProfile. Each is a
        ''' child element named after its parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetProfileByUsernameAndPassword", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProfileByUsernameAndPassword(ByVal Username As String, ByVal PassKey As String, ByVal ProfileUsername As String, ByVal ProfilePassword As String) As dsProfile
            ' Username and PassKey come first, ProfileUsername and ProfilePassword second;
            ' swapping the pairs would authenticate the service call with the profile's login.
            Dim results() As Object = Me.Invoke("GetProfileByUsernameAndPassword", New Object() {Username, PassKey, ProfileUsername, ProfilePassword})
            ' The cast fails with an exception if the deserialized object is not a dsProfile; a
            ' nil result becomes Nothing, which callers should check before reading it.
            Return CType(results(0),dsProfile)
        End Function
        
        Public Overloads Sub GetProfileByUsernameAndPasswordAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileUsername As String, ByVal ProfilePassword As String)
            Me.GetProfileByUsernameAndPasswordAsync(Username, PassKey, ProfileUsername, ProfilePassword, Nothing)
        End Sub
        
        Public Overloads Sub GetProfileByUsernameAndPasswordAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileUsername As String, ByVal ProfilePassword As String, ByVal userState As Object)
            If (Me.GetProfileByUsernameAndPasswordOperationCompleted Is Nothing) Then
                Me.GetProfileByUsernameAndPasswordOperationCompleted = AddressOf Me.OnGetProfileByUsernameAndPasswordOperationCompleted
            End If
            ' The four strings go in the same order; the dsProfile arrives later in
            ' GetProfileByUsernameAndPasswordCompletedEventArgs.
            Me.InvokeAsync("GetProfileByUsernameAndPassword", New Object() {Username, PassKey, ProfileUsername, ProfilePassword}, Me.GetProfileByUsernameAndPasswordOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProfileByUsernameAndPasswordOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetProfileByUsernameAndPasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetProfileByUsernameAndPasswordCompleted(Me, New GetProfileByUsernameAndPasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' EncryptedProfileID is a String sent as-is; this client does nothing to it, so any value
        ''' produced by Encrypt can be passed straight through.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetProfileByEncryptedProfileID", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProfileByEncryptedProfileID(ByVal Username As String, ByVal PassKey As String, ByVal EncryptedProfileID As String) As dsProfile
            ' Three strings in signature order.
            Dim results() As Object = Me.Invoke("GetProfileByEncryptedProfileID", New Object() {Username, PassKey, EncryptedProfileID})
            Return CType(results(0),dsProfile)
        End Function
        
        Public Overloads Sub GetProfileByEncryptedProfileIDAsync(ByVal Username As String, ByVal PassKey As String, ByVal EncryptedProfileID As String)
            Me.GetProfileByEncryptedProfileIDAsync(Username, PassKey, EncryptedProfileID, Nothing)
        End Sub
        
        Public Overloads Sub GetProfileByEncryptedProfileIDAsync(ByVal Username As String, ByVal PassKey As String, ByVal EncryptedProfileID As String, ByVal userState As Object)
            If (Me.GetProfileByEncryptedProfileIDOperationCompleted Is Nothing) Then
                Me.GetProfileByEncryptedProfileIDOperationCompleted = AddressOf Me.OnGetProfileByEncryptedProfileIDOperationCompleted
            End If
            ' Queues the lookup; the dsProfile result and any fault are reported only through
            ' GetProfileByEncryptedProfileIDCompleted.
            Me.InvokeAsync("GetProfileByEncryptedProfileID", New Object() {Username, PassKey, EncryptedProfileID}, Me.GetProfileByEncryptedProfileIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProfileByEncryptedProfileIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetProfileByEncryptedProfileIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetProfileByEncryptedProfileIDCompleted(Me, New GetProfileByEncryptedProfileIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same lookup keyed by an Integer ProfileID; the Integer is written as an XML number
        ''' inside the ProfileID element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetProfileByProfileID", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProfileByProfileID(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer) As dsProfile
            ' ProfileID is boxed into the Object array alongside the two strings.
            Dim results() As Object = Me.Invoke("GetProfileByProfileID", New Object() {Username, PassKey, ProfileID})
            Return CType(results(0),dsProfile)
        End Function
        
        Public Overloads Sub GetProfileByProfileIDAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer)
            Me.GetProfileByProfileIDAsync(Username, PassKey, ProfileID, Nothing)
        End Sub
        
        Public Overloads Sub GetProfileByProfileIDAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal userState As Object)
            If (Me.GetProfileByProfileIDOperationCompleted Is Nothing) Then
                Me.GetProfileByProfileIDOperationCompleted = AddressOf Me.OnGetProfileByProfileIDOperationCompleted
            End If
            ' With Nothing as userState from the shorter overload, overlapping lookups for
            ' different ProfileID values cannot be told apart in the handler except through the
            ' result itself.
            Me.InvokeAsync("GetProfileByProfileID", New Object() {Username, PassKey, ProfileID}, Me.GetProfileByProfileIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProfileByProfileIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetProfileByProfileIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetProfileByProfileIDCompleted(Me, New GetProfileByProfileIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Five parameters: service credentials, the Integer ProfileID, then the new
        ''' ProfileUsername and ProfilePassword. Element names follow the parameter names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/UpdateUsernameAndPassword", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateUsernameAndPassword(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal ProfileUsername As String, ByVal ProfilePassword As String) As Boolean
            ' The order must stay Username, PassKey, ProfileID, ProfileUsername, ProfilePassword;
            ' swapping the two username arguments would send the service login as the profile's
            ' new username.
            Dim results() As Object = Me.Invoke("UpdateUsernameAndPassword", New Object() {Username, PassKey, ProfileID, ProfileUsername, ProfilePassword})
            ' A nil response maps to False, as with the other Boolean operations.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub UpdateUsernameAndPasswordAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal ProfileUsername As String, ByVal ProfilePassword As String)
            Me.UpdateUsernameAndPasswordAsync(Username, PassKey, ProfileID, ProfileUsername, ProfilePassword, Nothing)
        End Sub
        
        Public Overloads Sub UpdateUsernameAndPasswordAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal ProfileUsername As String, ByVal ProfilePassword As String, ByVal userState As Object)
            If (Me.UpdateUsernameAndPasswordOperationCompleted Is Nothing) Then
                Me.UpdateUsernameAndPasswordOperationCompleted = AddressOf Me.OnUpdateUsernameAndPasswordOperationCompleted
            End If
            ' The same five values are packed for the background request; the Boolean comes back
            ' in UpdateUsernameAndPasswordCompletedEventArgs.
            Me.InvokeAsync("UpdateUsernameAndPassword", New Object() {Username, PassKey, ProfileID, ProfileUsername, ProfilePassword}, Me.UpdateUsernameAndPasswordOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateUsernameAndPasswordOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateUsernameAndPasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateUsernameAndPasswordCompleted(Me, New UpdateUsernameAndPasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a dsProfile_Districts for one ProfileID.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetProfileDistricts", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProfileDistricts(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer) As dsProfile_Districts
            ' Username, PassKey, ProfileID; the Integer is boxed in the array.
            Dim results() As Object = Me.Invoke("GetProfileDistricts", New Object() {Username, PassKey, ProfileID})
            Return CType(results(0),dsProfile_Districts)
        End Function
        
        Public Overloads Sub GetProfileDistrictsAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer)
            Me.GetProfileDistrictsAsync(Username, PassKey, ProfileID, Nothing)
        End Sub
        
        Public Overloads Sub GetProfileDistrictsAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal userState As Object)
            If (Me.GetProfileDistrictsOperationCompleted Is Nothing) Then
                Me.GetProfileDistrictsOperationCompleted = AddressOf Me.OnGetProfileDistrictsOperationCompleted
            End If
            ' Background version of the same lookup; the result is delivered through
            ' GetProfileDistrictsCompleted.
            Me.InvokeAsync("GetProfileDistricts", New Object() {Username, PassKey, ProfileID}, Me.GetProfileDistrictsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProfileDistrictsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetProfileDistrictsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetProfileDistrictsCompleted(Me, New GetProfileDistrictsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a dsProfile_Officials for one ProfileID.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetProfileOfficials", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProfileOfficials(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer) As dsProfile_Officials
            ' The three arguments follow the same layout as GetProfileDistricts; only the
            ' operation name and return type differ.
            Dim results() As Object = Me.Invoke("GetProfileOfficials", New Object() {Username, PassKey, ProfileID})
            Return CType(results(0),dsProfile_Officials)
        End Function
        
        Public Overloads Sub GetProfileOfficialsAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer)
            Me.GetProfileOfficialsAsync(Username, PassKey, ProfileID, Nothing)
        End Sub
        
        Public Overloads Sub GetProfileOfficialsAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal userState As Object)
            If (Me.GetProfileOfficialsOperationCompleted Is Nothing) Then
                Me.GetProfileOfficialsOperationCompleted = AddressOf Me.OnGetProfileOfficialsOperationCompleted
            End If
            ' Queues the lookup; the dsProfile_Officials arrives later in the event arguments.
            Me.InvokeAsync("GetProfileOfficials", New Object() {Username, PassKey, ProfileID}, Me.GetProfileOfficialsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProfileOfficialsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetProfileOfficialsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetProfileOfficialsCompleted(Me, New GetProfileOfficialsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a dsProfileRelation in the ProfileRelations element and returns a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/CreateProfileRelationships", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateProfileRelationships(ByVal Username As String, ByVal PassKey As String, ByVal ProfileRelations As dsProfileRelation) As Boolean
            ' The dsProfileRelation reference goes into the array as-is and is serialized when the
            ' request is written.
            Dim results() As Object = Me.Invoke("CreateProfileRelationships", New Object() {Username, PassKey, ProfileRelations})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub CreateProfileRelationshipsAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileRelations As dsProfileRelation)
            Me.CreateProfileRelationshipsAsync(Username, PassKey, ProfileRelations, Nothing)
        End Sub
        
        Public Overloads Sub CreateProfileRelationshipsAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileRelations As dsProfileRelation, ByVal userState As Object)
            If (Me.CreateProfileRelationshipsOperationCompleted Is Nothing) Then
                Me.CreateProfileRelationshipsOperationCompleted = AddressOf Me.OnCreateProfileRelationshipsOperationCompleted
            End If
            ' Callers should leave the dsProfileRelation unchanged until
            ' CreateProfileRelationshipsCompleted is raised, because it may still be read while
            ' the request is being written.
            Me.InvokeAsync("CreateProfileRelationships", New Object() {Username, PassKey, ProfileRelations}, Me.CreateProfileRelationshipsOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateProfileRelationshipsOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateProfileRelationshipsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateProfileRelationshipsCompleted(Me, New CreateProfileRelationshipsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Only the two service credentials are sent; the result is a dsRelationType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetProfileRelationTypes", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProfileRelationTypes(ByVal Username As String, ByVal PassKey As String) As dsRelationType
            ' Two-element array, Username then PassKey.
            Dim results() As Object = Me.Invoke("GetProfileRelationTypes", New Object() {Username, PassKey})
            Return CType(results(0),dsRelationType)
        End Function
        
        Public Overloads Sub GetProfileRelationTypesAsync(ByVal Username As String, ByVal PassKey As String)
            Me.GetProfileRelationTypesAsync(Username, PassKey, Nothing)
        End Sub
        
        Public Overloads Sub GetProfileRelationTypesAsync(ByVal Username As String, ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetProfileRelationTypesOperationCompleted Is Nothing) Then
                Me.GetProfileRelationTypesOperationCompleted = AddressOf Me.OnGetProfileRelationTypesOperationCompleted
            End If
            ' Background version with the same two arguments; results arrive in
            ' GetProfileRelationTypesCompletedEventArgs.
            Me.InvokeAsync("GetProfileRelationTypes", New Object() {Username, PassKey}, Me.GetProfileRelationTypesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProfileRelationTypesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetProfileRelationTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetProfileRelationTypesCompleted(Me, New GetProfileRelationTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a dsAffiliations; the same type is later passed back as AvailableAffCodes to
        ''' UpdateProfileAffCodes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetAffiliationCodes", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAffiliationCodes(ByVal Username As String, ByVal PassKey As String) As dsAffiliations
            ' Username then PassKey, as in the other two-argument operations.
            Dim results() As Object = Me.Invoke("GetAffiliationCodes", New Object() {Username, PassKey})
            Return CType(results(0),dsAffiliations)
        End Function
        
        Public Overloads Sub GetAffiliationCodesAsync(ByVal Username As String, ByVal PassKey As String)
            Me.GetAffiliationCodesAsync(Username, PassKey, Nothing)
        End Sub
        
        Public Overloads Sub GetAffiliationCodesAsync(ByVal Username As String, ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetAffiliationCodesOperationCompleted Is Nothing) Then
                Me.GetAffiliationCodesOperationCompleted = AddressOf Me.OnGetAffiliationCodesOperationCompleted
            End If
            ' Queues the request; a handler must be attached to GetAffiliationCodesCompleted to
            ' receive the dsAffiliations.
            Me.InvokeAsync("GetAffiliationCodes", New Object() {Username, PassKey}, Me.GetAffiliationCodesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAffiliationCodesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAffiliationCodesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAffiliationCodesCompleted(Me, New GetAffiliationCodesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a dsAffPro for one ProfileID; the same type is the input to
        ''' CreateProfileAffCodes and the SelectedAffCodes input to UpdateProfileAffCodes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetProfileAffiliationCodes", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProfileAffiliationCodes(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer) As dsAffPro
            ' Three values in signature order; ProfileID is boxed.
            Dim results() As Object = Me.Invoke("GetProfileAffiliationCodes", New Object() {Username, PassKey, ProfileID})
            Return CType(results(0),dsAffPro)
        End Function
        
        Public Overloads Sub GetProfileAffiliationCodesAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer)
            Me.GetProfileAffiliationCodesAsync(Username, PassKey, ProfileID, Nothing)
        End Sub
        
        Public Overloads Sub GetProfileAffiliationCodesAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal userState As Object)
            If (Me.GetProfileAffiliationCodesOperationCompleted Is Nothing) Then
                Me.GetProfileAffiliationCodesOperationCompleted = AddressOf Me.OnGetProfileAffiliationCodesOperationCompleted
            End If
            ' The background form packs the same three values.
            Me.InvokeAsync("GetProfileAffiliationCodes", New Object() {Username, PassKey, ProfileID}, Me.GetProfileAffiliationCodesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProfileAffiliationCodesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetProfileAffiliationCodesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetProfileAffiliationCodesCompleted(Me, New GetProfileAffiliationCodesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a dsAffPro in the ProfileAffCodes element and returns a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/CreateProfileAffCodes", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateProfileAffCodes(ByVal Username As String, ByVal PassKey As String, ByVal ProfileAffCodes As dsAffPro) As Boolean
            ' The dsAffPro reference is serialized as one element; its contents come from that
            ' type's own serialization.
            Dim results() As Object = Me.Invoke("CreateProfileAffCodes", New Object() {Username, PassKey, ProfileAffCodes})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub CreateProfileAffCodesAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileAffCodes As dsAffPro)
            Me.CreateProfileAffCodesAsync(Username, PassKey, ProfileAffCodes, Nothing)
        End Sub
        
        Public Overloads Sub CreateProfileAffCodesAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileAffCodes As dsAffPro, ByVal userState As Object)
            If (Me.CreateProfileAffCodesOperationCompleted Is Nothing) Then
                Me.CreateProfileAffCodesOperationCompleted = AddressOf Me.OnCreateProfileAffCodesOperationCompleted
            End If
            ' The dsAffPro should not be changed until CreateProfileAffCodesCompleted fires.
            Me.InvokeAsync("CreateProfileAffCodes", New Object() {Username, PassKey, ProfileAffCodes}, Me.CreateProfileAffCodesOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateProfileAffCodesOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateProfileAffCodesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateProfileAffCodesCompleted(Me, New CreateProfileAffCodesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Five parameters: service credentials, ProfileID, then two data sets, dsAffiliations as
        ''' AvailableAffCodes and dsAffPro as SelectedAffCodes. The two data sets are separate
        ''' elements, so passing them in swapped order would fail to match the declared types.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/UpdateProfileAffCodes", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateProfileAffCodes(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal AvailableAffCodes As dsAffiliations, ByVal SelectedAffCodes As dsAffPro) As Boolean
            ' Array order must match the signature; the two data sets are written one after the
            ' other inside the wrapper element.
            Dim results() As Object = Me.Invoke("UpdateProfileAffCodes", New Object() {Username, PassKey, ProfileID, AvailableAffCodes, SelectedAffCodes})
            ' A nil result maps to False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub UpdateProfileAffCodesAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal AvailableAffCodes As dsAffiliations, ByVal SelectedAffCodes As dsAffPro)
            Me.UpdateProfileAffCodesAsync(Username, PassKey, ProfileID, AvailableAffCodes, SelectedAffCodes, Nothing)
        End Sub
        
        Public Overloads Sub UpdateProfileAffCodesAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal AvailableAffCodes As dsAffiliations, ByVal SelectedAffCodes As dsAffPro, ByVal userState As Object)
            If (Me.UpdateProfileAffCodesOperationCompleted Is Nothing) Then
                Me.UpdateProfileAffCodesOperationCompleted = AddressOf Me.OnUpdateProfileAffCodesOperationCompleted
            End If
            ' Both data sets should stay unchanged until UpdateProfileAffCodesCompleted is raised.
            Me.InvokeAsync("UpdateProfileAffCodes", New Object() {Username, PassKey, ProfileID, AvailableAffCodes, SelectedAffCodes}, Me.UpdateProfileAffCodesOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateProfileAffCodesOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateProfileAffCodesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateProfileAffCodesCompleted(Me, New UpdateProfileAffCodesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a dsEventSignUps for one ProfileID.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetProfileEventSignUps", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProfileEventSignUps(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer) As dsEventSignUps
            ' Username, PassKey and the boxed ProfileID, in that order.
            Dim results() As Object = Me.Invoke("GetProfileEventSignUps", New Object() {Username, PassKey, ProfileID})
            Return CType(results(0),dsEventSignUps)
        End Function
        
        Public Overloads Sub GetProfileEventSignUpsAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer)
            Me.GetProfileEventSignUpsAsync(Username, PassKey, ProfileID, Nothing)
        End Sub
        
        Public Overloads Sub GetProfileEventSignUpsAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal userState As Object)
            If (Me.GetProfileEventSignUpsOperationCompleted Is Nothing) Then
                Me.GetProfileEventSignUpsOperationCompleted = AddressOf Me.OnGetProfileEventSignUpsOperationCompleted
            End If
            ' Background version; the dsEventSignUps arrives in the event arguments.
            Me.InvokeAsync("GetProfileEventSignUps", New Object() {Username, PassKey, ProfileID}, Me.GetProfileEventSignUpsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProfileEventSignUpsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetProfileEventSignUpsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetProfileEventSignUpsCompleted(Me, New GetProfileEventSignUpsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' StartDate and EndDate are Date values sent as xs:dateTime text; this client does not
        ''' check that StartDate comes before EndDate.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetEventsAndEventItems", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEventsAndEventItems(ByVal Username As String, ByVal PassKey As String, ByVal StartDate As Date, ByVal EndDate As Date) As dsEventsAndEventItems
            ' Four values in signature order; swapping the dates would send the end of the range
            ' in the StartDate element.
            Dim results() As Object = Me.Invoke("GetEventsAndEventItems", New Object() {Username, PassKey, StartDate, EndDate})
            ' A nil result becomes Nothing rather than an empty data set.
            Return CType(results(0),dsEventsAndEventItems)
        End Function
        
        Public Overloads Sub GetEventsAndEventItemsAsync(ByVal Username As String, ByVal PassKey As String, ByVal StartDate As Date, ByVal EndDate As Date)
            Me.GetEventsAndEventItemsAsync(Username, PassKey, StartDate, EndDate, Nothing)
        End Sub
        
        Public Overloads Sub GetEventsAndEventItemsAsync(ByVal Username As String, ByVal PassKey As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            If (Me.GetEventsAndEventItemsOperationCompleted Is Nothing) Then
                Me.GetEventsAndEventItemsOperationCompleted = AddressOf Me.OnGetEventsAndEventItemsOperationCompleted
            End If
            ' The two dates are boxed into the array for the background request.
            Me.InvokeAsync("GetEventsAndEventItems", New Object() {Username, PassKey, StartDate, EndDate}, Me.GetEventsAndEventItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEventsAndEventItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEventsAndEventItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEventsAndEventItemsCompleted(Me, New GetEventsAndEventItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same inputs as GetEventsAndEventItems but returns a dsEventList.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetEvents", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEvents(ByVal Username As String, ByVal PassKey As String, ByVal StartDate As Date, ByVal EndDate As Date) As dsEventList
            ' Same four-value layout as GetEventsAndEventItems; only the operation name and result
            ' type differ.
            Dim results() As Object = Me.Invoke("GetEvents", New Object() {Username, PassKey, StartDate, EndDate})
            Return CType(results(0),dsEventList)
        End Function
        
        Public Overloads Sub GetEventsAsync(ByVal Username As String, ByVal PassKey As String, ByVal StartDate As Date, ByVal EndDate As Date)
            Me.GetEventsAsync(Username, PassKey, StartDate, EndDate, Nothing)
        End Sub
        
        Public Overloads Sub GetEventsAsync(ByVal Username As String, ByVal PassKey As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            If (Me.GetEventsOperationCompleted Is Nothing) Then
                Me.GetEventsOperationCompleted = AddressOf Me.OnGetEventsOperationCompleted
            End If
            ' Queues the request; the dsEventList is reported only through GetEventsCompleted.
            Me.InvokeAsync("GetEvents", New Object() {Username, PassKey, StartDate, EndDate}, Me.GetEventsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEventsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEventsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEventsCompleted(Me, New GetEventsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same inputs as GetProfileByUsernameAndPassword but returns a dsProfileNA.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetProfileNAByUsernameAndPassword", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProfileNAByUsernameAndPassword(ByVal Username As String, ByVal PassKey As String, ByVal ProfileUsername As String, ByVal ProfilePassword As String) As dsProfileNA
            ' Service credentials first, profile credentials second, as in the dsProfile variant.
            Dim results() As Object = Me.Invoke("GetProfileNAByUsernameAndPassword", New Object() {Username, PassKey, ProfileUsername, ProfilePassword})
            Return CType(results(0),dsProfileNA)
        End Function
        
        Public Overloads Sub GetProfileNAByUsernameAndPasswordAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileUsername As String, ByVal ProfilePassword As String)
            Me.GetProfileNAByUsernameAndPasswordAsync(Username, PassKey, ProfileUsername, ProfilePassword, Nothing)
        End Sub
        
        Public Overloads Sub GetProfileNAByUsernameAndPasswordAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileUsername As String, ByVal ProfilePassword As String, ByVal userState As Object)
            If (Me.GetProfileNAByUsernameAndPasswordOperationCompleted Is Nothing) Then
                Me.GetProfileNAByUsernameAndPasswordOperationCompleted = AddressOf Me.OnGetProfileNAByUsernameAndPasswordOperationCompleted
            End If
            ' Background form with the same four strings.
            Me.InvokeAsync("GetProfileNAByUsernameAndPassword", New Object() {Username, PassKey, ProfileUsername, ProfilePassword}, Me.GetProfileNAByUsernameAndPasswordOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProfileNAByUsernameAndPasswordOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetProfileNAByUsernameAndPasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetProfileNAByUsernameAndPasswordCompleted(Me, New GetProfileNAByUsernameAndPasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same inputs as GetProfileByEncryptedProfileID, returning a dsProfileNA instead.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetProfileNAByEncryptedProfileID", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProfileNAByEncryptedProfileID(ByVal Username As String, ByVal PassKey As String, ByVal EncryptedProfileID As String) As dsProfileNA
            ' Three strings in signature order; the encrypted identifier is passed through
            ' untouched.
            Dim results() As Object = Me.Invoke("GetProfileNAByEncryptedProfileID", New Object() {Username, PassKey, EncryptedProfileID})
            Return CType(results(0),dsProfileNA)
        End Function
        
        Public Overloads Sub GetProfileNAByEncryptedProfileIDAsync(ByVal Username As String, ByVal PassKey As String, ByVal EncryptedProfileID As String)
            Me.GetProfileNAByEncryptedProfileIDAsync(Username, PassKey, EncryptedProfileID, Nothing)
        End Sub
        
        Public Overloads Sub GetProfileNAByEncryptedProfileIDAsync(ByVal Username As String, ByVal PassKey As String, ByVal EncryptedProfileID As String, ByVal userState As Object)
            If (Me.GetProfileNAByEncryptedProfileIDOperationCompleted Is Nothing) Then
                Me.GetProfileNAByEncryptedProfileIDOperationCompleted = AddressOf Me.OnGetProfileNAByEncryptedProfileIDOperationCompleted
            End If
            ' Queues the lookup; only GetProfileNAByEncryptedProfileIDCompleted receives the
            ' result.
            Me.InvokeAsync("GetProfileNAByEncryptedProfileID", New Object() {Username, PassKey, EncryptedProfileID}, Me.GetProfileNAByEncryptedProfileIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProfileNAByEncryptedProfileIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetProfileNAByEncryptedProfileIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetProfileNAByEncryptedProfileIDCompleted(Me, New GetProfileNAByEncryptedProfileIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Integer-keyed lookup returning a dsProfileNA.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetProfileNAByProfileID", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProfileNAByProfileID(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer) As dsProfileNA
            ' ProfileID is boxed and sent as the third element.
            Dim results() As Object = Me.Invoke("GetProfileNAByProfileID", New Object() {Username, PassKey, ProfileID})
            Return CType(results(0),dsProfileNA)
        End Function
        
        Public Overloads Sub GetProfileNAByProfileIDAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer)
            Me.GetProfileNAByProfileIDAsync(Username, PassKey, ProfileID, Nothing)
        End Sub
        
        Public Overloads Sub GetProfileNAByProfileIDAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal userState As Object)
            If (Me.GetProfileNAByProfileIDOperationCompleted Is Nothing) Then
                Me.GetProfileNAByProfileIDOperationCompleted = AddressOf Me.OnGetProfileNAByProfileIDOperationCompleted
            End If
            ' Background version; userState comes back in the event arguments for matching the
            ' reply to its request.
            Me.InvokeAsync("GetProfileNAByProfileID", New Object() {Username, PassKey, ProfileID}, Me.GetProfileNAByProfileIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProfileNAByProfileIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetProfileNAByProfileIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetProfileNAByProfileIDCompleted(Me, New GetProfileNAByProfileIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up by a profile username and returns an untyped DataSet. ProfileUserName differs
        ''' from Username only in case and prefix, and each travels in its own element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetProfileIDsByUserName", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProfileIDsByUserName(ByVal Username As String, ByVal PassKey As String, ByVal ProfileUserName As String) As DataSet
            ' Username and PassKey are the service credentials; ProfileUserName, third, is the
            ' name being looked up.
            Dim results() As Object = Me.Invoke("GetProfileIDsByUserName", New Object() {Username, PassKey, ProfileUserName})
            ' The DataSet is rebuilt from the schema the server sends; a nil result gives Nothing.
            Return CType(results(0),DataSet)
        End Function
        
        Public Overloads Sub GetProfileIDsByUserNameAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileUserName As String)
            Me.GetProfileIDsByUserNameAsync(Username, PassKey, ProfileUserName, Nothing)
        End Sub
        
        Public Overloads Sub GetProfileIDsByUserNameAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileUserName As String, ByVal userState As Object)
            If (Me.GetProfileIDsByUserNameOperationCompleted Is Nothing) Then
                Me.GetProfileIDsByUserNameOperationCompleted = AddressOf Me.OnGetProfileIDsByUserNameOperationCompleted
            End If
            ' Background version of the username lookup.
            Me.InvokeAsync("GetProfileIDsByUserName", New Object() {Username, PassKey, ProfileUserName}, Me.GetProfileIDsByUserNameOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProfileIDsByUserNameOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetProfileIDsByUserNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetProfileIDsByUserNameCompleted(Me, New GetProfileIDsByUserNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a dsRelatedProfileList for one ProfileID.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetRelatedProfileList", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRelatedProfileList(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer) As dsRelatedProfileList
            ' Three values in signature order.
            Dim results() As Object = Me.Invoke("GetRelatedProfileList", New Object() {Username, PassKey, ProfileID})
            Return CType(results(0),dsRelatedProfileList)
        End Function
        
        Public Overloads Sub GetRelatedProfileListAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer)
            Me.GetRelatedProfileListAsync(Username, PassKey, ProfileID, Nothing)
        End Sub
        
        Public Overloads Sub GetRelatedProfileListAsync(ByVal Username As String, ByVal PassKey As String, ByVal ProfileID As Integer, ByVal userState As Object)
            If (Me.GetRelatedProfileListOperationCompleted Is Nothing) Then
                Me.GetRelatedProfileListOperationCompleted = AddressOf Me.OnGetRelatedProfileListOperationCompleted
            End If
            ' Queues the request; results arrive through GetRelatedProfileListCompleted.
            Me.InvokeAsync("GetRelatedProfileList", New Object() {Username, PassKey, ProfileID}, Me.GetRelatedProfileListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRelatedProfileListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRelatedProfileListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRelatedProfileListCompleted(Me, New GetRelatedProfileListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Nine parameters, the most of any operation: credentials, a Keyword string, an Integer
        ''' MaxBanners, two Booleans and two exclusion strings, and an Integer EntityID, all
        ''' returned through an untyped DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.syvatix.com/GetBannerAds", RequestNamespace:="http://www.syvatix.com/", ResponseNamespace:="http://www.syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBannerAds(ByVal Username As String, ByVal PassKey As String, ByVal Keyword As String, ByVal MaxBanners As Integer, ByVal ExactKeywordSearch As Boolean, ByVal ExcludeBannerNames As String, ByVal IgnoreWebContentImageCache As Boolean, ByVal IgnoreBannerIDsCommaSeperatedList As String, ByVal EntityID As Integer) As DataSet
            ' IgnoreBannerIDsCommaSeperatedList is sent as one string; this client does not split
            ' or check it, so its format is whatever the caller builds. The nine values must
            ' follow the signature exactly, since the two Booleans and two Integers would
            ' otherwise land in each other's elements.
            Dim results() As Object = Me.Invoke("GetBannerAds", New Object() {Username, PassKey, Keyword, MaxBanners, ExactKeywordSearch, ExcludeBannerNames, IgnoreWebContentImageCache, IgnoreBannerIDsCommaSeperatedList, EntityID})
            ' As with the other DataSet operations, the table layout comes from the server's
            ' schema, and a nil result gives Nothing.
            Return CType(results(0),DataSet)
        End Function
        
        ''' <summary>
        ''' Convenience overload forwarding all nine values with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetBannerAdsAsync(ByVal Username As String, ByVal PassKey As String, ByVal Keyword As String, ByVal MaxBanners As Integer, ByVal ExactKeywordSearch As Boolean, ByVal ExcludeBannerNames As String, ByVal IgnoreWebContentImageCache As Boolean, ByVal IgnoreBannerIDsCommaSeperatedList As String, ByVal EntityID As Integer)
            Me.GetBannerAdsAsync(Username, PassKey, Keyword, MaxBanners, ExactKeywordSearch, ExcludeBannerNames, IgnoreWebContentImageCache, IgnoreBannerIDsCommaSeperatedList, EntityID, Nothing)
        End Sub
        
        Public Overloads Sub GetBannerAdsAsync(ByVal Username As String, ByVal PassKey As String, ByVal Keyword As String, ByVal MaxBanners As Integer, ByVal ExactKeywordSearch As Boolean, ByVal ExcludeBannerNames As String, ByVal IgnoreWebContentImageCache As Boolean, ByVal IgnoreBannerIDsCommaSeperatedList As String, ByVal EntityID As Integer, ByVal userState As Object)
            If (Me.GetBannerAdsOperationCompleted Is Nothing) Then
                Me.GetBannerAdsOperationCompleted = AddressOf Me.OnGetBannerAdsOperationCompleted
            End If
            ' The nine values are packed in the same order as the synchronous call.
            Me.InvokeAsync("GetBannerAds", New Object() {Username, PassKey, Keyword, MaxBanners, ExactKeywordSearch, ExcludeBannerNames, IgnoreWebContentImageCache, IgnoreBannerIDsCommaSeperatedList, EntityID}, Me.GetBannerAdsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBannerAdsOperationCompleted(ByVal arg As Object)
            ' Like every handler here, it drops the result when no one has subscribed to
            ' GetBannerAdsCompleted.
            If (Not (Me.GetBannerAdsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBannerAdsCompleted(Me, New GetBannerAdsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Gives callers a public way to cancel a pending asynchronous call. The userState must be
        ''' the same object passed to an XxxAsync overload; the cancelled call's completion event
        ''' then reports Cancelled as True.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL points at a local development server, meaning host localhost in
        ''' any letter case and a port of 1024 or higher. It is used only by the constructor and the
        ''' Url setter.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing, or the String.Empty instance itself, returns False without parsing; any
            ' other text goes on to the Uri constructor.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws UriFormatException for text that is not an absolute URI, so a
            ' malformed URL in settings fails construction of the proxy here.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' The host is compared as text, not resolved: localhost on port 8080 returns True,
            ' localhost on the default port 80 returns False because 80 is below 1024, and a
            ' loopback address written as digits returns False because its host text is not
            ' localhost.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
