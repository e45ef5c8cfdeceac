' Client proxy that calls a remote SOAP service over HTTP through the framework's
' SoapHttpClientProtocol. It exposes each of its 33 operations three ways: a blocking call, a
' Begin/End pair, and an Async method whose outcome arrives through a matching Completed event.
' Every variant packs the operation name and arguments into an Object array and hands them to the
' base class, which builds the wrapped literal envelope from the method's SOAP attribute and
' returns a reply array whose element 0 is cast to the declared type. The Async path creates one
' callback delegate per operation on first use and caches it, and that callback turns the
' framework's completion data into operation-specific event arguments. The constructor reads the
' endpoint from the application instance, and the shadowed Url and UseDefaultCredentials
' properties share one flag that decides whether the process's default credentials follow the
' endpoint.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ETWebService
    
    ''' <summary>
    ''' Requests are bound to the SOAP binding named InterfaceSoap in the namespace given here, the
    ''' same namespace every operation attribute below uses for its request and response elements.
    ''' DebuggerStepThrough makes the debugger step over these members, and DesignerCategory "code"
    ''' makes the designer open the class as code rather than as a component surface.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="InterfaceSoap", [Namespace]:="http://ws.exacttarget.com/ETWS/")>  _
    Public Class [Interface]
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Callback for LoginAsync. It stays Nothing until the first LoginAsync call creates a
        ''' delegate to OnLoginOperationCompleted, and every later call reuses that delegate.
        ''' </summary>
        Private LoginOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the LogoutAsync completion delegate, created on first use.
        ''' </summary>
        Private LogoutOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Set lazily by ChangePasswordAsync to point at OnChangePasswordOperationCompleted.
        ''' </summary>
        Private ChangePasswordOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' DiagnosticsAsync's cached completion delegate; Nothing until that method first runs.
        ''' </summary>
        Private DiagnosticsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Set once by DescribeObjectAsync and reused for each later DescribeObject request.
        ''' </summary>
        Private DescribeObjectOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for RetrieveFoldersAsync, created lazily.
        ''' </summary>
        Private RetrieveFoldersOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Filled by CreateSubscribersAsync on its first call.
        ''' </summary>
        Private CreateSubscribersOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached by RetrieveSubscribersAsync; points at OnRetrieveSubscribersOperationCompleted.
        ''' </summary>
        Private RetrieveSubscribersOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' UpdateSubscribersAsync stores its completion delegate here on first use.
        ''' </summary>
        Private UpdateSubscribersOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazily created delegate for DeleteSubscribersAsync.
        ''' </summary>
        Private DeleteSubscribersOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for MasterUnsubAddAsync. It is separate from the one
        ''' CreateMasterUnsubAsync uses, even though both operations send MasterUnsub arrays.
        ''' </summary>
        Private MasterUnsubAddOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' CreateMasterUnsubAsync's delegate, created on its first call.
        ''' </summary>
        Private CreateMasterUnsubOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached by MasterUnsubRetrieveAsync.
        ''' </summary>
        Private MasterUnsubRetrieveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached by RetrieveMasterUnsubAsync, apart from the MasterUnsubRetrieve field above.
        ''' </summary>
        Private RetrieveMasterUnsubOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Set on the first CreateListsAsync call.
        ''' </summary>
        Private CreateListsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' RetrieveListsAsync's reusable completion delegate.
        ''' </summary>
        Private RetrieveListsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Created by UpdateListsAsync when first needed.
        ''' </summary>
        Private UpdateListsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Created by DeleteListsAsync when first needed.
        ''' </summary>
        Private DeleteListsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for RetrieveListSubscribersAsync.
        ''' </summary>
        Private RetrieveListSubscribersOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate cached by ImportListSubscribersAsync.
        ''' </summary>
        Private ImportListSubscribersOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate cached by ImportStatusAsync.
        ''' </summary>
        Private ImportStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate cached by ImportListSubscribersExtendedAsync.
        ''' </summary>
        Private ImportListSubscribersExtendedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate cached by ImportStatusExtendedAsync.
        ''' </summary>
        Private ImportStatusExtendedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' RetrieveSegmentAsync stores its callback here.
        ''' </summary>
        Private RetrieveSegmentOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' RetrieveAllSegmentsAsync stores its callback here.
        ''' </summary>
        Private RetrieveAllSegmentsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' RetrieveListSegmentsAsync stores its callback here.
        ''' </summary>
        Private RetrieveListSegmentsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' RefreshSegmentAsync stores its callback here.
        ''' </summary>
        Private RefreshSegmentOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' RefreshListSegmentsAsync stores its callback here.
        ''' </summary>
        Private RefreshListSegmentsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback of RetrieveGroupAsync.
        ''' </summary>
        Private RetrieveGroupOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback of RetrieveAllGroupsAsync.
        ''' </summary>
        Private RetrieveAllGroupsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback of RetrieveListGroupsAsync.
        ''' </summary>
        Private RetrieveListGroupsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback of RefreshGroupAsync.
        ''' </summary>
        Private RefreshGroupOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback of RefreshListGroupsAsync.
        ''' </summary>
        Private RefreshListGroupsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the credential mode counts as chosen, either by the caller or by the
        ''' constructor for a remote start address. While it is False, the Url setter may switch
        ''' default credentials off when the endpoint moves away from the local host. As a Boolean
        ''' field it starts False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Every instance starts at the address held in QuadaTix_ETWebService_Interface on
        ''' BelreNo.WC_ApplicationManager.ApplicationInstance, and stays there until Url is
        ''' assigned.
        ''' </summary>
        Public Sub New()
            ' Visual Basic requires the base constructor call first, so the protocol object exists
            ' before the shadowed Url setter below reads MyBase.Url.
            MyBase.New
            ' Assigned through the shadowed Url property, so the setter's credential check runs
            ' here as well.
            Me.Url = BelreNo.WC_ApplicationManager.ApplicationInstance.QuadaTix_ETWebService_Interface
            ' A local address means host localhost on port 1024 or above, per
            ' IsLocalFileSystemWebService. Such an address gets default credentials automatically.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Goes through the shadowed setter, which also marks the choice as explicit.
                Me.UseDefaultCredentials = true
                ' Must come after the line above. It undoes the explicit mark the setter just
                ' made, so this automatic choice stays revisable and a later move to a remote Url
                ' turns default credentials off again. Swapping the two lines would leave the flag
                ' True and pin the credentials on.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote start address, the current credential setting is treated as
                ' settled, so later Url changes never touch UseDefaultCredentials on this
                ' instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows, not Overrides: code that holds this object through a base-class reference sets
        ''' the base Url directly and skips the credential logic below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Turns default credentials off only when all three hold: the old address is
                ' local, the credential choice is still automatic, and the new address is not
                ' local. Example: built on localhost at port 8080, credentials are on and the flag
                ' is False. Setting Url to a remote host then satisfies all three tests, so
                ' credentials go off. Moving between two local addresses changes nothing.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False. Moving back to a
                    ' local address later does not turn credentials on again; only the constructor
                    ' ever sets them on automatically.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The check above must run before this assignment, because it compares against the
                ' address being replaced.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadowed so that any assignment, True or False, records that the caller chose the
        ''' credential mode.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' From here on, the Url setter leaves the credential mode alone; no member of the
                ' class clears this flag again.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised from OnLoginOperationCompleted after a LoginAsync call finishes, fails or is
        ''' cancelled. Handlers run on the synchronization context that was current when LoginAsync
        ''' was called, and the args carry the framework's Error and Cancelled values.
        ''' </summary>
        Public Event LoginCompleted As LoginCompletedEventHandler
        
        ''' <summary>
        ''' Signals the end of a LogoutAsync call; its args wrap the reply array whose first element
        ''' is the Boolean result.
        ''' </summary>
        Public Event LogoutCompleted As LogoutCompletedEventHandler
        
        ''' <summary>
        ''' Fired when ChangePasswordAsync completes; its args wrap the reply holding the
        ''' LoginStatus.
        ''' </summary>
        Public Event ChangePasswordCompleted As ChangePasswordCompletedEventHandler
        
        ''' <summary>
        ''' Fired for DiagnosticsAsync; the reply element is an XmlNode.
        ''' </summary>
        Public Event DiagnosticsCompleted As DiagnosticsCompletedEventHandler
        
        ''' <summary>
        ''' Fired when DescribeObjectAsync completes.
        ''' </summary>
        Public Event DescribeObjectCompleted As DescribeObjectCompletedEventHandler
        
        ''' <summary>
        ''' Fired when RetrieveFoldersAsync completes.
        ''' </summary>
        Public Event RetrieveFoldersCompleted As RetrieveFoldersCompletedEventHandler
        
        ''' <summary>
        ''' Completion notice for CreateSubscribersAsync.
        ''' </summary>
        Public Event CreateSubscribersCompleted As CreateSubscribersCompletedEventHandler
        
        ''' <summary>
        ''' Completion notice for RetrieveSubscribersAsync.
        ''' </summary>
        Public Event RetrieveSubscribersCompleted As RetrieveSubscribersCompletedEventHandler
        
        ''' <summary>
        ''' Completion notice for UpdateSubscribersAsync.
        ''' </summary>
        Public Event UpdateSubscribersCompleted As UpdateSubscribersCompletedEventHandler
        
        ''' <summary>
        ''' Completion notice for DeleteSubscribersAsync.
        ''' </summary>
        Public Event DeleteSubscribersCompleted As DeleteSubscribersCompletedEventHandler
        
        ''' <summary>
        ''' Raised for MasterUnsubAddAsync only; CreateMasterUnsubAsync has its own event below.
        ''' </summary>
        Public Event MasterUnsubAddCompleted As MasterUnsubAddCompletedEventHandler
        
        ''' <summary>
        ''' Raised for CreateMasterUnsubAsync.
        ''' </summary>
        Public Event CreateMasterUnsubCompleted As CreateMasterUnsubCompletedEventHandler
        
        ''' <summary>
        ''' Raised for MasterUnsubRetrieveAsync.
        ''' </summary>
        Public Event MasterUnsubRetrieveCompleted As MasterUnsubRetrieveCompletedEventHandler
        
        ''' <summary>
        ''' Raised for RetrieveMasterUnsubAsync, apart from MasterUnsubRetrieveCompleted.
        ''' </summary>
        Public Event RetrieveMasterUnsubCompleted As RetrieveMasterUnsubCompletedEventHandler
        
        ''' <summary>
        ''' Raised when CreateListsAsync ends.
        ''' </summary>
        Public Event CreateListsCompleted As CreateListsCompletedEventHandler
        
        ''' <summary>
        ''' Raised when RetrieveListsAsync ends.
        ''' </summary>
        Public Event RetrieveListsCompleted As RetrieveListsCompletedEventHandler
        
        ''' <summary>
        ''' Raised when UpdateListsAsync ends.
        ''' </summary>
        Public Event UpdateListsCompleted As UpdateListsCompletedEventHandler
        
        ''' <summary>
        ''' Raised when DeleteListsAsync ends.
        ''' </summary>
        Public Event DeleteListsCompleted As DeleteListsCompletedEventHandler
        
        ''' <summary>
        ''' Raised when RetrieveListSubscribersAsync ends.
        ''' </summary>
        Public Event RetrieveListSubscribersCompleted As RetrieveListSubscribersCompletedEventHandler
        
        ''' <summary>
        ''' Raised after ImportListSubscribersAsync.
        ''' </summary>
        Public Event ImportListSubscribersCompleted As ImportListSubscribersCompletedEventHandler
        
        ''' <summary>
        ''' Raised after ImportStatusAsync.
        ''' </summary>
        Public Event ImportStatusCompleted As ImportStatusCompletedEventHandler
        
        ''' <summary>
        ''' Raised after ImportListSubscribersExtendedAsync.
        ''' </summary>
        Public Event ImportListSubscribersExtendedCompleted As ImportListSubscribersExtendedCompletedEventHandler
        
        ''' <summary>
        ''' Raised after ImportStatusExtendedAsync.
        ''' </summary>
        Public Event ImportStatusExtendedCompleted As ImportStatusExtendedCompletedEventHandler
        
        ''' <summary>
        ''' Completion event of RetrieveSegmentAsync.
        ''' </summary>
        Public Event RetrieveSegmentCompleted As RetrieveSegmentCompletedEventHandler
        
        ''' <summary>
        ''' Completion event of RetrieveAllSegmentsAsync.
        ''' </summary>
        Public Event RetrieveAllSegmentsCompleted As RetrieveAllSegmentsCompletedEventHandler
        
        ''' <summary>
        ''' Completion event of RetrieveListSegmentsAsync.
        ''' </summary>
        Public Event RetrieveListSegmentsCompleted As RetrieveListSegmentsCompletedEventHandler
        
        ''' <summary>
        ''' Completion event of RefreshSegmentAsync.
        ''' </summary>
        Public Event RefreshSegmentCompleted As RefreshSegmentCompletedEventHandler
        
        ''' <summary>
        ''' Completion event of RefreshListSegmentsAsync.
        ''' </summary>
        Public Event RefreshListSegmentsCompleted As RefreshListSegmentsCompletedEventHandler
        
        ''' <summary>
        ''' Completion event of RetrieveGroupAsync.
        ''' </summary>
        Public Event RetrieveGroupCompleted As RetrieveGroupCompletedEventHandler
        
        ''' <summary>
        ''' Completion event of RetrieveAllGroupsAsync.
        ''' </summary>
        Public Event RetrieveAllGroupsCompleted As RetrieveAllGroupsCompletedEventHandler
        
        ''' <summary>
        ''' Completion event of RetrieveListGroupsAsync.
        ''' </summary>
        Public Event RetrieveListGroupsCompleted As RetrieveListGroupsCompletedEventHandler
        
        ''' <summary>
        ''' Completion event of RefreshGroupAsync.
        ''' </summary>
        Public Event RefreshGroupCompleted As RefreshGroupCompletedEventHandler
        
        ''' <summary>
        ''' Completion event of RefreshListGroupsAsync.
        ''' </summary>
        Public Event RefreshListGroupsCompleted As RefreshListGroupsCompletedEventHandler
        
        ''' <summary>
        ''' Sent with the SOAPAction shown. Literal use with Wrapped style means the request body is
        ''' one element named Login in the service namespace that holds the parameters (here none),
        ''' and the reply is unwrapped the same way.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.exacttarget.com/ETWS/Login", RequestNamespace:="http://ws.exacttarget.com/ETWS/", ResponseNamespace:="http://ws.exacttarget.com/ETWS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Login() As LoginCredentials
            ' Invoke finds this method by name to read its SOAP attribute, so the string must
            ' match the method name exactly. New Object(-1) {} is a zero-length array because
            ' Login takes no arguments. The call blocks until the reply arrives, and a SOAP fault
            ' surfaces as a SoapException.
            Dim results() As Object = Me.Invoke("Login", New Object(-1) {})
            ' Element 0 of the reply array is the operation's return value, here the
            ' LoginCredentials.
            Return CType(results(0),LoginCredentials)
        End Function
        
        Public Function BeginLogin(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same Login exchange without blocking. The callback runs when it finishes,
            ' and asyncState comes back on the returned IAsyncResult.
            Return Me.BeginInvoke("Login", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndLogin(ByVal asyncResult As System.IAsyncResult) As LoginCredentials
            ' Takes the IAsyncResult from BeginLogin. It waits if the call is still running, and
            ' any failure from the exchange is rethrown here rather than in BeginLogin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),LoginCredentials)
        End Function
        
        Public Overloads Sub LoginAsync()
            ' Passes Nothing as userState, so the completion event's UserState is Nothing.
            Me.LoginAsync(Nothing)
        End Sub
        
        Public Overloads Sub LoginAsync(ByVal userState As Object)
            ' Creates the callback once and keeps it in LoginOperationCompleted, so repeated calls
            ' reuse one delegate instead of allocating a new one each time.
            If (Me.LoginOperationCompleted Is Nothing) Then
                Me.LoginOperationCompleted = AddressOf Me.OnLoginOperationCompleted
            End If
            ' InvokeAsync returns at once. When the reply, an error or a cancellation arrives, the
            ' framework posts OnLoginOperationCompleted, with an InvokeCompletedEventArgs, to the
            ' synchronization context captured here. userState is the token CancelAsync uses to
            ' find this pending call.
            Me.InvokeAsync("Login", New Object(-1) {}, Me.LoginOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoginOperationCompleted(ByVal arg As Object)
            ' LoginCompletedEvent is the hidden delegate field Visual Basic creates for the
            ' LoginCompleted event. Checking it skips building event args when no handler is
            ' attached.
            If (Not (Me.LoginCompletedEvent) Is Nothing) Then
                ' The framework hands this callback an InvokeCompletedEventArgs boxed as Object,
                ' so it is cast back before use.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged; Results is the
                ' same reply array that the synchronous Login casts at index 0.
                RaiseEvent LoginCompleted(Me, New LoginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wrapped literal binding as Login, under the Logout action; the request element
        ''' carries no parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.exacttarget.com/ETWS/Logout", RequestNamespace:="http://ws.exacttarget.com/ETWS/", ResponseNamespace:="http://ws.exacttarget.com/ETWS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Logout() As Boolean
            ' Empty argument array because Logout takes none; blocks until the service answers.
            Dim results() As Object = Me.Invoke("Logout", New Object(-1) {})
            ' With Option Strict Off, CType converts the boxed reply element to Boolean; an
            ' element that is Nothing converts to False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginLogout(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start of Logout; pair it with EndLogout on the returned IAsyncResult.
            Return Me.BeginInvoke("Logout", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndLogout(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Applies the same Boolean conversion as Logout to the reply array from EndInvoke.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub LogoutAsync()
            Me.LogoutAsync(Nothing)
        End Sub
        
        Public Overloads Sub LogoutAsync(ByVal userState As Object)
            ' The delegate for Logout completions is built on the first call only.
            If (Me.LogoutOperationCompleted Is Nothing) Then
                Me.LogoutOperationCompleted = AddressOf Me.OnLogoutOperationCompleted
            End If
            ' No arguments are sent; completion is routed to OnLogoutOperationCompleted on the
            ' captured context.
            Me.InvokeAsync("Logout", New Object(-1) {}, Me.LogoutOperationCompleted, userState)
        End Sub
        
        Private Sub OnLogoutOperationCompleted(ByVal arg As Object)
            ' Skips the event when LogoutCompleted has no subscribers.
            If (Not (Me.LogoutCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the framework's completion data in LogoutCompletedEventArgs and raises the
                ' event with this proxy as sender.
                RaiseEvent LogoutCompleted(Me, New LogoutCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped style sends username, oldPass, newPass1 and newPass2 as child elements of one
        ''' ChangePassword element, in this order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.exacttarget.com/ETWS/ChangePassword", RequestNamespace:="http://ws.exacttarget.com/ETWS/", ResponseNamespace:="http://ws.exacttarget.com/ETWS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ChangePassword(ByVal username As String, ByVal oldPass As String, ByVal newPass1 As String, ByVal newPass2 As String) As LoginStatus
            ' The array order must match the method's parameter order, because the base class
            ' pairs each element with the parameter in the same position when it serializes.
            ' Nothing here compares newPass1 with newPass2; both are sent as given.
            Dim results() As Object = Me.Invoke("ChangePassword", New Object() {username, oldPass, newPass1, newPass2})
            ' The first reply element is cast to LoginStatus.
            Return CType(results(0),LoginStatus)
        End Function
        
        Public Function BeginChangePassword(ByVal username As String, ByVal oldPass As String, ByVal newPass1 As String, ByVal newPass2 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same four values in the same order, followed by the callback and state object.
            Return Me.BeginInvoke("ChangePassword", New Object() {username, oldPass, newPass1, newPass2}, callback, asyncState)
        End Function
        
        Public Function EndChangePassword(ByVal asyncResult As System.IAsyncResult) As LoginStatus
            ' Call once per BeginChangePassword result; errors from the exchange are thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),LoginStatus)
        End Function
        
        Public Overloads Sub ChangePasswordAsync(ByVal username As String, ByVal oldPass As String, ByVal newPass1 As String, ByVal newPass2 As String)
            ' Delegates to the five-argument overload with a Nothing state.
            Me.ChangePasswordAsync(username, oldPass, newPass1, newPass2, Nothing)
        End Sub
        
        Public Overloads Sub ChangePasswordAsync(ByVal username As String, ByVal oldPass As String, ByVal newPass1 As String, ByVal newPass2 As String, ByVal userState As Object)
            ' First ChangePasswordAsync call creates the delegate; later calls reuse it.
            If (Me.ChangePasswordOperationCompleted Is Nothing) Then
                Me.ChangePasswordOperationCompleted = AddressOf Me.OnChangePasswordOperationCompleted
            End If
            ' The four strings are packed into the argument array now, so reassigning the caller's
            ' variables later doesn't alter the request.
            Me.InvokeAsync("ChangePassword", New Object() {username, oldPass, newPass1, newPass2}, Me.ChangePasswordOperationCompleted, userState)
        End Sub
        
        Private Sub OnChangePasswordOperationCompleted(ByVal arg As Object)
            ' Nothing is raised if no handler is attached to ChangePasswordCompleted.
            If (Not (Me.ChangePasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the completion data, including any Error, to ChangePasswordCompleted
                ' handlers.
                RaiseEvent ChangePasswordCompleted(Me, New ChangePasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Diagnostics binding: no parameters in, one element back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.exacttarget.com/ETWS/Diagnostics", RequestNamespace:="http://ws.exacttarget.com/ETWS/", ResponseNamespace:="http://ws.exacttarget.com/ETWS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Diagnostics() As System.Xml.XmlNode
            ' Blocking request with an empty argument array.
            Dim results() As Object = Me.Invoke("Diagnostics", New Object(-1) {})
            ' The reply element is returned as an XmlNode rather than mapped to a typed object, so
            ' callers read its content as XML.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginDiagnostics(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the Diagnostics request; finish it with EndDiagnostics.
            Return Me.BeginInvoke("Diagnostics", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndDiagnostics(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Reads the XmlNode from element 0 of the completed reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub DiagnosticsAsync()
            Me.DiagnosticsAsync(Nothing)
        End Sub
        
        Public Overloads Sub DiagnosticsAsync(ByVal userState As Object)
            ' Lazy creation of the Diagnostics completion delegate.
            If (Me.DiagnosticsOperationCompleted Is Nothing) Then
                Me.DiagnosticsOperationCompleted = AddressOf Me.OnDiagnosticsOperationCompleted
            End If
            ' Sends the parameterless request and returns without waiting.
            Me.InvokeAsync("Diagnostics", New Object(-1) {}, Me.DiagnosticsOperationCompleted, userState)
        End Sub
        
        Private Sub OnDiagnosticsOperationCompleted(ByVal arg As Object)
            ' Event args are built only when a DiagnosticsCompleted handler exists.
            If (Not (Me.DiagnosticsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the completion data to DiagnosticsCompleted subscribers.
                RaiseEvent DiagnosticsCompleted(Me, New DiagnosticsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DescribeObject sends a single objectName element inside the wrapped request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.exacttarget.com/ETWS/DescribeObject", RequestNamespace:="http://ws.exacttarget.com/ETWS/", ResponseNamespace:="http://ws.exacttarget.com/ETWS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DescribeObject(ByVal objectName As DescribeObjectTypes) As ETWSResponse
            ' objectName goes in as the only argument and is written by the XML serializer
            ' according to its DescribeObjectTypes type.
            Dim results() As Object = Me.Invoke("DescribeObject", New Object() {objectName})
            ' The first reply element is cast to ETWSResponse, the result type shared by most
            ' operations below.
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Function BeginDescribeObject(ByVal objectName As DescribeObjectTypes, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking DescribeObject; the enum value is captured in the argument array now.
            Return Me.BeginInvoke("DescribeObject", New Object() {objectName}, callback, asyncState)
        End Function
        
        Public Function EndDescribeObject(ByVal asyncResult As System.IAsyncResult) As ETWSResponse
            ' Collects the ETWSResponse for a finished BeginDescribeObject.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Overloads Sub DescribeObjectAsync(ByVal objectName As DescribeObjectTypes)
            ' Convenience overload that sends no user state.
            Me.DescribeObjectAsync(objectName, Nothing)
        End Sub
        
        Public Overloads Sub DescribeObjectAsync(ByVal objectName As DescribeObjectTypes, ByVal userState As Object)
            ' The DescribeObject callback is built once per proxy instance.
            If (Me.DescribeObjectOperationCompleted Is Nothing) Then
                Me.DescribeObjectOperationCompleted = AddressOf Me.OnDescribeObjectOperationCompleted
            End If
            ' Queues the request; completion goes through OnDescribeObjectOperationCompleted.
            Me.InvokeAsync("DescribeObject", New Object() {objectName}, Me.DescribeObjectOperationCompleted, userState)
        End Sub
        
        Private Sub OnDescribeObjectOperationCompleted(ByVal arg As Object)
            ' Avoids work when DescribeObjectCompleted has no listeners.
            If (Not (Me.DescribeObjectCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises DescribeObjectCompleted with the reply array and status.
                RaiseEvent DescribeObjectCompleted(Me, New DescribeObjectCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' RetrieveFolders takes no parameters and returns an ETWSResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.exacttarget.com/ETWS/RetrieveFolders", RequestNamespace:="http://ws.exacttarget.com/ETWS/", ResponseNamespace:="http://ws.exacttarget.com/ETWS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveFolders() As ETWSResponse
            ' Zero-length argument array, since no request values are needed.
            Dim results() As Object = Me.Invoke("RetrieveFolders", New Object(-1) {})
            ' Casts the first reply element to ETWSResponse.
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Function BeginRetrieveFolders(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts RetrieveFolders asynchronously.
            Return Me.BeginInvoke("RetrieveFolders", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndRetrieveFolders(ByVal asyncResult As System.IAsyncResult) As ETWSResponse
            ' Finishes RetrieveFolders and returns its ETWSResponse.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Overloads Sub RetrieveFoldersAsync()
            Me.RetrieveFoldersAsync(Nothing)
        End Sub
        
        Public Overloads Sub RetrieveFoldersAsync(ByVal userState As Object)
            ' First RetrieveFoldersAsync call sets up the shared callback.
            If (Me.RetrieveFoldersOperationCompleted Is Nothing) Then
                Me.RetrieveFoldersOperationCompleted = AddressOf Me.OnRetrieveFoldersOperationCompleted
            End If
            ' Nothing is sent besides the operation name; the reply comes back via the callback.
            Me.InvokeAsync("RetrieveFolders", New Object(-1) {}, Me.RetrieveFoldersOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveFoldersOperationCompleted(ByVal arg As Object)
            ' Checks for RetrieveFoldersCompleted subscribers before building args.
            If (Not (Me.RetrieveFoldersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises RetrieveFoldersCompleted with the forwarded results.
                RaiseEvent RetrieveFoldersCompleted(Me, New RetrieveFoldersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The wrapped request holds one subscribers element that contains the array items.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.exacttarget.com/ETWS/CreateSubscribers", RequestNamespace:="http://ws.exacttarget.com/ETWS/", ResponseNamespace:="http://ws.exacttarget.com/ETWS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateSubscribers(ByVal subscribers() As Subscriber) As ETWSResponse
            ' The Subscriber array is placed as the single element of the argument array, so the
            ' whole array is serialized as one parameter. Passing the array itself as the argument
            ' list would not match the one-parameter signature.
            Dim results() As Object = Me.Invoke("CreateSubscribers", New Object() {subscribers})
            ' Returns the service's ETWSResponse for the batch.
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Function BeginCreateSubscribers(ByVal subscribers() As Subscriber, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single-parameter packing for the asynchronous start.
            Return Me.BeginInvoke("CreateSubscribers", New Object() {subscribers}, callback, asyncState)
        End Function
        
        Public Function EndCreateSubscribers(ByVal asyncResult As System.IAsyncResult) As ETWSResponse
            ' Returns the ETWSResponse once the BeginCreateSubscribers call completes.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Overloads Sub CreateSubscribersAsync(ByVal subscribers() As Subscriber)
            Me.CreateSubscribersAsync(subscribers, Nothing)
        End Sub
        
        Public Overloads Sub CreateSubscribersAsync(ByVal subscribers() As Subscriber, ByVal userState As Object)
            ' Creates the CreateSubscribers callback if this is the first async call.
            If (Me.CreateSubscribersOperationCompleted Is Nothing) Then
                Me.CreateSubscribersOperationCompleted = AddressOf Me.OnCreateSubscribersOperationCompleted
            End If
            ' The array reference goes into the packed arguments, and serialization reads it
            ' during the background call, so the caller should avoid changing the array until
            ' completion.
            Me.InvokeAsync("CreateSubscribers", New Object() {subscribers}, Me.CreateSubscribersOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateSubscribersOperationCompleted(ByVal arg As Object)
            ' No event object is built without a CreateSubscribersCompleted handler.
            If (Not (Me.CreateSubscribersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards completion status to CreateSubscribersCompleted.
                RaiseEvent CreateSubscribersCompleted(Me, New CreateSubscribersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' RetrieveSubscribers takes an ETWSQuery array under the subscriberQueries element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.exacttarget.com/ETWS/RetrieveSubscribers", RequestNamespace:="http://ws.exacttarget.com/ETWS/", ResponseNamespace:="http://ws.exacttarget.com/ETWS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveSubscribers(ByVal subscriberQueries() As ETWSQuery) As ETWSResponse
            ' The query array travels as one argument; the service answers with a single
            ' ETWSResponse.
            Dim results() As Object = Me.Invoke("RetrieveSubscribers", New Object() {subscriberQueries})
            ' Casts reply element 0 to ETWSResponse.
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Function BeginRetrieveSubscribers(ByVal subscriberQueries() As ETWSQuery, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start of RetrieveSubscribers with the same packed query array.
            Return Me.BeginInvoke("RetrieveSubscribers", New Object() {subscriberQueries}, callback, asyncState)
        End Function
        
        Public Function EndRetrieveSubscribers(ByVal asyncResult As System.IAsyncResult) As ETWSResponse
            ' Completes RetrieveSubscribers and returns the ETWSResponse.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Overloads Sub RetrieveSubscribersAsync(ByVal subscriberQueries() As ETWSQuery)
            Me.RetrieveSubscribersAsync(subscriberQueries, Nothing)
        End Sub
        
        Public Overloads Sub RetrieveSubscribersAsync(ByVal subscriberQueries() As ETWSQuery, ByVal userState As Object)
            ' Lazily binds the RetrieveSubscribers completion handler.
            If (Me.RetrieveSubscribersOperationCompleted Is Nothing) Then
                Me.RetrieveSubscribersOperationCompleted = AddressOf Me.OnRetrieveSubscribersOperationCompleted
            End If
            ' Sends the queries and returns without waiting for the reply.
            Me.InvokeAsync("RetrieveSubscribers", New Object() {subscriberQueries}, Me.RetrieveSubscribersOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveSubscribersOperationCompleted(ByVal arg As Object)
            ' Only builds event data when RetrieveSubscribersCompleted has handlers.
            If (Not (Me.RetrieveSubscribersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises RetrieveSubscribersCompleted.
                RaiseEvent RetrieveSubscribersCompleted(Me, New RetrieveSubscribersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' UpdateSubscribers mirrors CreateSubscribers: one Subscriber array parameter, different
        ''' action name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.exacttarget.com/ETWS/UpdateSubscribers", RequestNamespace:="http://ws.exacttarget.com/ETWS/", ResponseNamespace:="http://ws.exacttarget.com/ETWS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateSubscribers(ByVal subscribers() As Subscriber) As ETWSResponse
            ' The Subscriber array is packed as a single argument.
            Dim results() As Object = Me.Invoke("UpdateSubscribers", New Object() {subscribers})
            ' Returns the ETWSResponse for the update batch.
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Function BeginUpdateSubscribers(ByVal subscribers() As Subscriber, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the update without blocking.
            Return Me.BeginInvoke("UpdateSubscribers", New Object() {subscribers}, callback, asyncState)
        End Function
        
        Public Function EndUpdateSubscribers(ByVal asyncResult As System.IAsyncResult) As ETWSResponse
            ' Ends the update call and returns its ETWSResponse.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Overloads Sub UpdateSubscribersAsync(ByVal subscribers() As Subscriber)
            Me.UpdateSubscribersAsync(subscribers, Nothing)
        End Sub
        
        Public Overloads Sub UpdateSubscribersAsync(ByVal subscribers() As Subscriber, ByVal userState As Object)
            ' Prepares the UpdateSubscribers callback on first use.
            If (Me.UpdateSubscribersOperationCompleted Is Nothing) Then
                Me.UpdateSubscribersOperationCompleted = AddressOf Me.OnUpdateSubscribersOperationCompleted
            End If
            ' Posts the update request; the outcome arrives through UpdateSubscribersCompleted.
            Me.InvokeAsync("UpdateSubscribers", New Object() {subscribers}, Me.UpdateSubscribersOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateSubscribersOperationCompleted(ByVal arg As Object)
            ' Skips raising UpdateSubscribersCompleted when nobody listens.
            If (Not (Me.UpdateSubscribersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the update's results and status to subscribers.
                RaiseEvent UpdateSubscribersCompleted(Me, New UpdateSubscribersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DeleteSubscribers identifies targets with ETWSQuery items, not Subscriber objects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.exacttarget.com/ETWS/DeleteSubscribers", RequestNamespace:="http://ws.exacttarget.com/ETWS/", ResponseNamespace:="http://ws.exacttarget.com/ETWS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteSubscribers(ByVal subscriberDeletes() As ETWSQuery) As ETWSResponse
            ' The query array under the subscriberDeletes name is the only argument.
            Dim results() As Object = Me.Invoke("DeleteSubscribers", New Object() {subscriberDeletes})
            ' Returns the ETWSResponse describing the delete.
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Function BeginDeleteSubscribers(ByVal subscriberDeletes() As ETWSQuery, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous delete start with the packed query array.
            Return Me.BeginInvoke("DeleteSubscribers", New Object() {subscriberDeletes}, callback, asyncState)
        End Function
        
        Public Function EndDeleteSubscribers(ByVal asyncResult As System.IAsyncResult) As ETWSResponse
            ' Completes the delete and returns its ETWSResponse.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Overloads Sub DeleteSubscribersAsync(ByVal subscriberDeletes() As ETWSQuery)
            Me.DeleteSubscribersAsync(subscriberDeletes, Nothing)
        End Sub
        
        Public Overloads Sub DeleteSubscribersAsync(ByVal subscriberDeletes() As ETWSQuery, ByVal userState As Object)
            ' Creates the DeleteSubscribers callback once.
            If (Me.DeleteSubscribersOperationCompleted Is Nothing) Then
                Me.DeleteSubscribersOperationCompleted = AddressOf Me.OnDeleteSubscribersOperationCompleted
            End If
            ' Queues the delete; no result is available until DeleteSubscribersCompleted fires.
            Me.InvokeAsync("DeleteSubscribers", New Object() {subscriberDeletes}, Me.DeleteSubscribersOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteSubscribersOperationCompleted(ByVal arg As Object)
            ' Raises nothing without DeleteSubscribersCompleted handlers.
            If (Not (Me.DeleteSubscribersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the delete outcome.
                RaiseEvent DeleteSubscribersCompleted(Me, New DeleteSubscribersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' MasterUnsubAdd and CreateMasterUnsub below take the same MasterUnsub array and differ
        ''' only in operation name and SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.exacttarget.com/ETWS/MasterUnsubAdd", RequestNamespace:="http://ws.exacttarget.com/ETWS/", ResponseNamespace:="http://ws.exacttarget.com/ETWS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MasterUnsubAdd(ByVal masterUnsubs() As MasterUnsub) As ETWSResponse
            ' The MasterUnsub array is sent as one wrapped parameter named masterUnsubs.
            Dim results() As Object = Me.Invoke("MasterUnsubAdd", New Object() {masterUnsubs})
            ' Returns the ETWSResponse for the added entries.
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Function BeginMasterUnsubAdd(ByVal masterUnsubs() As MasterUnsub, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins MasterUnsubAdd asynchronously.
            Return Me.BeginInvoke("MasterUnsubAdd", New Object() {masterUnsubs}, callback, asyncState)
        End Function
        
        Public Function EndMasterUnsubAdd(ByVal asyncResult As System.IAsyncResult) As ETWSResponse
            ' Completes MasterUnsubAdd; failures are rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Overloads Sub MasterUnsubAddAsync(ByVal masterUnsubs() As MasterUnsub)
            Me.MasterUnsubAddAsync(masterUnsubs, Nothing)
        End Sub
        
        Public Overloads Sub MasterUnsubAddAsync(ByVal masterUnsubs() As MasterUnsub, ByVal userState As Object)
            ' The MasterUnsubAdd callback is cached after its first creation.
            If (Me.MasterUnsubAddOperationCompleted Is Nothing) Then
                Me.MasterUnsubAddOperationCompleted = AddressOf Me.OnMasterUnsubAddOperationCompleted
            End If
            ' Sends the array and returns immediately.
            Me.InvokeAsync("MasterUnsubAdd", New Object() {masterUnsubs}, Me.MasterUnsubAddOperationCompleted, userState)
        End Sub
        
        Private Sub OnMasterUnsubAddOperationCompleted(ByVal arg As Object)
            ' Checks MasterUnsubAddCompleted for handlers first.
            If (Not (Me.MasterUnsubAddCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises MasterUnsubAddCompleted.
                RaiseEvent MasterUnsubAddCompleted(Me, New MasterUnsubAddCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameter shape as MasterUnsubAdd, but dispatched to the CreateMasterUnsub action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.exacttarget.com/ETWS/CreateMasterUnsub", RequestNamespace:="http://ws.exacttarget.com/ETWS/", ResponseNamespace:="http://ws.exacttarget.com/ETWS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateMasterUnsub(ByVal masterUnsubs() As MasterUnsub) As ETWSResponse
            ' The array is passed as a single argument to CreateMasterUnsub.
            Dim results() As Object = Me.Invoke("CreateMasterUnsub", New Object() {masterUnsubs})
            ' Casts element 0 to ETWSResponse.
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Function BeginCreateMasterUnsub(ByVal masterUnsubs() As MasterUnsub, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts CreateMasterUnsub without blocking.
            Return Me.BeginInvoke("CreateMasterUnsub", New Object() {masterUnsubs}, callback, asyncState)
        End Function
        
        Public Function EndCreateMasterUnsub(ByVal asyncResult As System.IAsyncResult) As ETWSResponse
            ' Ends CreateMasterUnsub and returns its ETWSResponse.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Overloads Sub CreateMasterUnsubAsync(ByVal masterUnsubs() As MasterUnsub)
            Me.CreateMasterUnsubAsync(masterUnsubs, Nothing)
        End Sub
        
        Public Overloads Sub CreateMasterUnsubAsync(ByVal masterUnsubs() As MasterUnsub, ByVal userState As Object)
            ' Creates the CreateMasterUnsub callback the first time only.
            If (Me.CreateMasterUnsubOperationCompleted Is Nothing) Then
                Me.CreateMasterUnsubOperationCompleted = AddressOf Me.OnCreateMasterUnsubOperationCompleted
            End If
            ' Routes completion to OnCreateMasterUnsubOperationCompleted.
            Me.InvokeAsync("CreateMasterUnsub", New Object() {masterUnsubs}, Me.CreateMasterUnsubOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateMasterUnsubOperationCompleted(ByVal arg As Object)
            ' Skips event construction without CreateMasterUnsubCompleted handlers.
            If (Not (Me.CreateMasterUnsubCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises CreateMasterUnsubCompleted.
                RaiseEvent CreateMasterUnsubCompleted(Me, New CreateMasterUnsubCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' MasterUnsubRetrieve sends startDate and endDate as two child elements in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.exacttarget.com/ETWS/MasterUnsubRetrieve", RequestNamespace:="http://ws.exacttarget.com/ETWS/", ResponseNamespace:="http://ws.exacttarget.com/ETWS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MasterUnsubRetrieve(ByVal startDate As Date, ByVal endDate As Date) As ETWSResponse
            ' Both Date values are boxed into the argument array in parameter order; nothing here
            ' checks that startDate comes before endDate.
            Dim results() As Object = Me.Invoke("MasterUnsubRetrieve", New Object() {startDate, endDate})
            ' Returns the ETWSResponse for the date range.
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Function BeginMasterUnsubRetrieve(ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two dates, same order, for the asynchronous start.
            Return Me.BeginInvoke("MasterUnsubRetrieve", New Object() {startDate, endDate}, callback, asyncState)
        End Function
        
        Public Function EndMasterUnsubRetrieve(ByVal asyncResult As System.IAsyncResult) As ETWSResponse
            ' Completes MasterUnsubRetrieve and returns the ETWSResponse.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Overloads Sub MasterUnsubRetrieveAsync(ByVal startDate As Date, ByVal endDate As Date)
            ' Forwards both dates with a Nothing user state.
            Me.MasterUnsubRetrieveAsync(startDate, endDate, Nothing)
        End Sub
        
        Public Overloads Sub MasterUnsubRetrieveAsync(ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            ' Lazily creates the MasterUnsubRetrieve callback.
            If (Me.MasterUnsubRetrieveOperationCompleted Is Nothing) Then
                Me.MasterUnsubRetrieveOperationCompleted = AddressOf Me.OnMasterUnsubRetrieveOperationCompleted
            End If
            ' The dates are boxed at call time, so later changes to the caller's variables don't
            ' affect this request.
            Me.InvokeAsync("MasterUnsubRetrieve", New Object() {startDate, endDate}, Me.MasterUnsubRetrieveOperationCompleted, userState)
        End Sub
        
        Private Sub OnMasterUnsubRetrieveOperationCompleted(ByVal arg As Object)
            ' Only raises when MasterUnsubRetrieveCompleted has subscribers.
            If (Not (Me.MasterUnsubRetrieveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the date-range result and status.
                RaiseEvent MasterUnsubRetrieveCompleted(Me, New MasterUnsubRetrieveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' RetrieveMasterUnsub has the same two-date signature as MasterUnsubRetrieve but its own
        ''' action name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.exacttarget.com/ETWS/RetrieveMasterUnsub", RequestNamespace:="http://ws.exacttarget.com/ETWS/", ResponseNamespace:="http://ws.exacttarget.com/ETWS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveMasterUnsub(ByVal startDate As Date, ByVal endDate As Date) As ETWSResponse
            ' startDate then endDate, boxed in parameter order.
            Dim results() As Object = Me.Invoke("RetrieveMasterUnsub", New Object() {startDate, endDate})
            ' First reply element cast to ETWSResponse.
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Function BeginRetrieveMasterUnsub(ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts RetrieveMasterUnsub asynchronously.
            Return Me.BeginInvoke("RetrieveMasterUnsub", New Object() {startDate, endDate}, callback, asyncState)
        End Function
        
        Public Function EndRetrieveMasterUnsub(ByVal asyncResult As System.IAsyncResult) As ETWSResponse
            ' Ends RetrieveMasterUnsub and returns the ETWSResponse.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Overloads Sub RetrieveMasterUnsubAsync(ByVal startDate As Date, ByVal endDate As Date)
            Me.RetrieveMasterUnsubAsync(startDate, endDate, Nothing)
        End Sub
        
        Public Overloads Sub RetrieveMasterUnsubAsync(ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            ' RetrieveMasterUnsub callback created once.
            If (Me.RetrieveMasterUnsubOperationCompleted Is Nothing) Then
                Me.RetrieveMasterUnsubOperationCompleted = AddressOf Me.OnRetrieveMasterUnsubOperationCompleted
            End If
            ' Sends both dates; the reply comes back through
            ' OnRetrieveMasterUnsubOperationCompleted.
            Me.InvokeAsync("RetrieveMasterUnsub", New Object() {startDate, endDate}, Me.RetrieveMasterUnsubOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveMasterUnsubOperationCompleted(ByVal arg As Object)
            ' Checks RetrieveMasterUnsubCompleted before raising.
            If (Not (Me.RetrieveMasterUnsubCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises RetrieveMasterUnsubCompleted.
                RaiseEvent RetrieveMasterUnsubCompleted(Me, New RetrieveMasterUnsubCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' CreateLists sends a List array as the single lists parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.exacttarget.com/ETWS/CreateLists", RequestNamespace:="http://ws.exacttarget.com/ETWS/", ResponseNamespace:="http://ws.exacttarget.com/ETWS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateLists(ByVal lists() As List) As ETWSResponse
            ' The List array is wrapped as one argument so it serializes as a single parameter.
            Dim results() As Object = Me.Invoke("CreateLists", New Object() {lists})
            ' Returns the ETWSResponse for the created lists.
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Function BeginCreateLists(ByVal lists() As List, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins CreateLists.
            Return Me.BeginInvoke("CreateLists", New Object() {lists}, callback, asyncState)
        End Function
        
        Public Function EndCreateLists(ByVal asyncResult As System.IAsyncResult) As ETWSResponse
            ' Completes CreateLists and returns the ETWSResponse.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Overloads Sub CreateListsAsync(ByVal lists() As List)
            Me.CreateListsAsync(lists, Nothing)
        End Sub
        
        Public Overloads Sub CreateListsAsync(ByVal lists() As List, ByVal userState As Object)
            ' Caches the CreateLists callback after first use.
            If (Me.CreateListsOperationCompleted Is Nothing) Then
                Me.CreateListsOperationCompleted = AddressOf Me.OnCreateListsOperationCompleted
            End If
            ' Queues the create request.
            Me.InvokeAsync("CreateLists", New Object() {lists}, Me.CreateListsOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateListsOperationCompleted(ByVal arg As Object)
            ' Skips raising without CreateListsCompleted handlers.
            If (Not (Me.CreateListsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises CreateListsCompleted.
                RaiseEvent CreateListsCompleted(Me, New CreateListsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' RetrieveLists takes ETWSQuery items under the listQueries element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.exacttarget.com/ETWS/RetrieveLists", RequestNamespace:="http://ws.exacttarget.com/ETWS/", ResponseNamespace:="http://ws.exacttarget.com/ETWS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveLists(ByVal listQueries() As ETWSQuery) As ETWSResponse
            ' The query array is packed as one argument.
            Dim results() As Object = Me.Invoke("RetrieveLists", New Object() {listQueries})
            ' Returns the ETWSResponse with the matched lists.
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Function BeginRetrieveLists(ByVal listQueries() As ETWSQuery, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts RetrieveLists without blocking.
            Return Me.BeginInvoke("RetrieveLists", New Object() {listQueries}, callback, asyncState)
        End Function
        
        Public Function EndRetrieveLists(ByVal asyncResult As System.IAsyncResult) As ETWSResponse
            ' Ends RetrieveLists and returns the ETWSResponse.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Overloads Sub RetrieveListsAsync(ByVal listQueries() As ETWSQuery)
            Me.RetrieveListsAsync(listQueries, Nothing)
        End Sub
        
        Public Overloads Sub RetrieveListsAsync(ByVal listQueries() As ETWSQuery, ByVal userState As Object)
            ' RetrieveLists callback built on demand.
            If (Me.RetrieveListsOperationCompleted Is Nothing) Then
                Me.RetrieveListsOperationCompleted = AddressOf Me.OnRetrieveListsOperationCompleted
            End If
            ' Posts the list queries asynchronously.
            Me.InvokeAsync("RetrieveLists", New Object() {listQueries}, Me.RetrieveListsOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveListsOperationCompleted(ByVal arg As Object)
            ' Raises only with RetrieveListsCompleted listeners present.
            If (Not (Me.RetrieveListsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises RetrieveListsCompleted.
                RaiseEvent RetrieveListsCompleted(Me, New RetrieveListsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' UpdateLists takes the same List array shape as CreateLists.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.exacttarget.com/ETWS/UpdateLists", RequestNamespace:="http://ws.exacttarget.com/ETWS/", ResponseNamespace:="http://ws.exacttarget.com/ETWS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateLists(ByVal lists() As List) As ETWSResponse
            ' List array sent as one parameter named lists.
            Dim results() As Object = Me.Invoke("UpdateLists", New Object() {lists})
            ' Returns the ETWSResponse for the updates.
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Function BeginUpdateLists(ByVal lists() As List, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts UpdateLists asynchronously.
            Return Me.BeginInvoke("UpdateLists", New Object() {lists}, callback, asyncState)
        End Function
        
        Public Function EndUpdateLists(ByVal asyncResult As System.IAsyncResult) As ETWSResponse
            ' Completes UpdateLists.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Overloads Sub UpdateListsAsync(ByVal lists() As List)
            Me.UpdateListsAsync(lists, Nothing)
        End Sub
        
        Public Overloads Sub UpdateListsAsync(ByVal lists() As List, ByVal userState As Object)
            ' Caches the UpdateLists callback.
            If (Me.UpdateListsOperationCompleted Is Nothing) Then
                Me.UpdateListsOperationCompleted = AddressOf Me.OnUpdateListsOperationCompleted
            End If
            ' Queues the update.
            Me.InvokeAsync("UpdateLists", New Object() {lists}, Me.UpdateListsOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateListsOperationCompleted(ByVal arg As Object)
            ' Checks UpdateListsCompleted for handlers first.
            If (Not (Me.UpdateListsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises UpdateListsCompleted.
                RaiseEvent UpdateListsCompleted(Me, New UpdateListsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DeleteLists selects lists to remove through ETWSQuery items named listDeletes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.exacttarget.com/ETWS/DeleteLists", RequestNamespace:="http://ws.exacttarget.com/ETWS/", ResponseNamespace:="http://ws.exacttarget.com/ETWS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteLists(ByVal listDeletes() As ETWSQuery) As ETWSResponse
            ' The query array goes in as the only argument.
            Dim results() As Object = Me.Invoke("DeleteLists", New Object() {listDeletes})
            ' Returns the ETWSResponse for the delete.
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Function BeginDeleteLists(ByVal listDeletes() As ETWSQuery, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts DeleteLists asynchronously.
            Return Me.BeginInvoke("DeleteLists", New Object() {listDeletes}, callback, asyncState)
        End Function
        
        Public Function EndDeleteLists(ByVal asyncResult As System.IAsyncResult) As ETWSResponse
            ' Completes DeleteLists.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Overloads Sub DeleteListsAsync(ByVal listDeletes() As ETWSQuery)
            Me.DeleteListsAsync(listDeletes, Nothing)
        End Sub
        
        Public Overloads Sub DeleteListsAsync(ByVal listDeletes() As ETWSQuery, ByVal userState As Object)
            ' Creates the DeleteLists callback once.
            If (Me.DeleteListsOperationCompleted Is Nothing) Then
                Me.DeleteListsOperationCompleted = AddressOf Me.OnDeleteListsOperationCompleted
            End If
            ' Queues the delete request.
            Me.InvokeAsync("DeleteLists", New Object() {listDeletes}, Me.DeleteListsOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteListsOperationCompleted(ByVal arg As Object)
            ' Skips work without DeleteListsCompleted handlers.
            If (Not (Me.DeleteListsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises DeleteListsCompleted.
                RaiseEvent DeleteListsCompleted(Me, New DeleteListsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' RetrieveListSubscribers reuses the listQueries parameter name with ETWSQuery items.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.exacttarget.com/ETWS/RetrieveListSubscribers", RequestNamespace:="http://ws.exacttarget.com/ETWS/", ResponseNamespace:="http://ws.exacttarget.com/ETWS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveListSubscribers(ByVal listQueries() As ETWSQuery) As ETWSResponse
            ' Query array passed as one argument.
            Dim results() As Object = Me.Invoke("RetrieveListSubscribers", New Object() {listQueries})
            ' Returns the ETWSResponse holding the list members.
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Function BeginRetrieveListSubscribers(ByVal listQueries() As ETWSQuery, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts RetrieveListSubscribers.
            Return Me.BeginInvoke("RetrieveListSubscribers", New Object() {listQueries}, callback, asyncState)
        End Function
        
        Public Function EndRetrieveListSubscribers(ByVal asyncResult As System.IAsyncResult) As ETWSResponse
            ' Ends RetrieveListSubscribers.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Overloads Sub RetrieveListSubscribersAsync(ByVal listQueries() As ETWSQuery)
            Me.RetrieveListSubscribersAsync(listQueries, Nothing)
        End Sub
        
        Public Overloads Sub RetrieveListSubscribersAsync(ByVal listQueries() As ETWSQuery, ByVal userState As Object)
            ' Lazily creates the RetrieveListSubscribers callback.
            If (Me.RetrieveListSubscribersOperationCompleted Is Nothing) Then
                Me.RetrieveListSubscribersOperationCompleted = AddressOf Me.OnRetrieveListSubscribersOperationCompleted
            End If
            ' Sends the queries without waiting.
            Me.InvokeAsync("RetrieveListSubscribers", New Object() {listQueries}, Me.RetrieveListSubscribersOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveListSubscribersOperationCompleted(ByVal arg As Object)
            ' Checks for RetrieveListSubscribersCompleted handlers.
            If (Not (Me.RetrieveListSubscribersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises RetrieveListSubscribersCompleted.
                RaiseEvent RetrieveListSubscribersCompleted(Me, New RetrieveListSubscribersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter is written [imports] because Imports is a Visual Basic keyword; the
        ''' request element is still named imports.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.exacttarget.com/ETWS/ImportListSubscribers", RequestNamespace:="http://ws.exacttarget.com/ETWS/", ResponseNamespace:="http://ws.exacttarget.com/ETWS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImportListSubscribers(ByVal [imports]() As Import) As ETWSResponse
            ' The Import array is sent as one argument.
            Dim results() As Object = Me.Invoke("ImportListSubscribers", New Object() {[imports]})
            ' Returns the ETWSResponse for the submitted imports.
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Function BeginImportListSubscribers(ByVal [imports]() As Import, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts ImportListSubscribers asynchronously.
            Return Me.BeginInvoke("ImportListSubscribers", New Object() {[imports]}, callback, asyncState)
        End Function
        
        Public Function EndImportListSubscribers(ByVal asyncResult As System.IAsyncResult) As ETWSResponse
            ' Completes ImportListSubscribers.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Overloads Sub ImportListSubscribersAsync(ByVal [imports]() As Import)
            Me.ImportListSubscribersAsync([imports], Nothing)
        End Sub
        
        Public Overloads Sub ImportListSubscribersAsync(ByVal [imports]() As Import, ByVal userState As Object)
            ' ImportListSubscribers callback is cached after first creation.
            If (Me.ImportListSubscribersOperationCompleted Is Nothing) Then
                Me.ImportListSubscribersOperationCompleted = AddressOf Me.OnImportListSubscribersOperationCompleted
            End If
            ' Queues the import request.
            Me.InvokeAsync("ImportListSubscribers", New Object() {[imports]}, Me.ImportListSubscribersOperationCompleted, userState)
        End Sub
        
        Private Sub OnImportListSubscribersOperationCompleted(ByVal arg As Object)
            ' Raises only if ImportListSubscribersCompleted has subscribers.
            If (Not (Me.ImportListSubscribersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises ImportListSubscribersCompleted.
                RaiseEvent ImportListSubscribersCompleted(Me, New ImportListSubscribersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ImportStatus takes the same Import array shape as ImportListSubscribers, under its own
        ''' action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.exacttarget.com/ETWS/ImportStatus", RequestNamespace:="http://ws.exacttarget.com/ETWS/", ResponseNamespace:="http://ws.exacttarget.com/ETWS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImportStatus(ByVal [imports]() As Import) As ETWSResponse
            ' The Import array is packed as a single argument.
            Dim results() As Object = Me.Invoke("ImportStatus", New Object() {[imports]})
            ' Returns the ETWSResponse the service gives for these imports.
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Function BeginImportStatus(ByVal [imports]() As Import, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts ImportStatus asynchronously.
            Return Me.BeginInvoke("ImportStatus", New Object() {[imports]}, callback, asyncState)
        End Function
        
        Public Function EndImportStatus(ByVal asyncResult As System.IAsyncResult) As ETWSResponse
            ' Completes ImportStatus.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Overloads Sub ImportStatusAsync(ByVal [imports]() As Import)
            Me.ImportStatusAsync([imports], Nothing)
        End Sub
        
        Public Overloads Sub ImportStatusAsync(ByVal [imports]() As Import, ByVal userState As Object)
            ' Caches the ImportStatus callback.
            If (Me.ImportStatusOperationCompleted Is Nothing) Then
                Me.ImportStatusOperationCompleted = AddressOf Me.OnImportStatusOperationCompleted
            End If
            ' Sends the imports without blocking.
            Me.InvokeAsync("ImportStatus", New Object() {[imports]}, Me.ImportStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnImportStatusOperationCompleted(ByVal arg As Object)
            ' Checks ImportStatusCompleted before raising.
            If (Not (Me.ImportStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises ImportStatusCompleted.
                RaiseEvent ImportStatusCompleted(Me, New ImportStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The extended import pair below uses ExtendedImport items in place of Import.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.exacttarget.com/ETWS/ImportListSubscribersExtended", RequestNamespace:="http://ws.exacttarget.com/ETWS/", ResponseNamespace:="http://ws.exacttarget.com/ETWS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImportListSubscribersExtended(ByVal extendedImports() As ExtendedImport) As ETWSResponse
            ' The ExtendedImport array is one argument named extendedImports.
            Dim results() As Object = Me.Invoke("ImportListSubscribersExtended", New Object() {extendedImports})
            ' Returns the ETWSResponse for the extended import.
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Function BeginImportListSubscribersExtended(ByVal extendedImports() As ExtendedImport, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins ImportListSubscribersExtended.
            Return Me.BeginInvoke("ImportListSubscribersExtended", New Object() {extendedImports}, callback, asyncState)
        End Function
        
        Public Function EndImportListSubscribersExtended(ByVal asyncResult As System.IAsyncResult) As ETWSResponse
            ' Ends ImportListSubscribersExtended.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Overloads Sub ImportListSubscribersExtendedAsync(ByVal extendedImports() As ExtendedImport)
            Me.ImportListSubscribersExtendedAsync(extendedImports, Nothing)
        End Sub
        
        Public Overloads Sub ImportListSubscribersExtendedAsync(ByVal extendedImports() As ExtendedImport, ByVal userState As Object)
            ' Caches the ImportListSubscribersExtended callback.
            If (Me.ImportListSubscribersExtendedOperationCompleted Is Nothing) Then
                Me.ImportListSubscribersExtendedOperationCompleted = AddressOf Me.OnImportListSubscribersExtendedOperationCompleted
            End If
            ' Queues the extended import.
            Me.InvokeAsync("ImportListSubscribersExtended", New Object() {extendedImports}, Me.ImportListSubscribersExtendedOperationCompleted, userState)
        End Sub
        
        Private Sub OnImportListSubscribersExtendedOperationCompleted(ByVal arg As Object)
            ' Raises only with ImportListSubscribersExtendedCompleted handlers.
            If (Not (Me.ImportListSubscribersExtendedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises ImportListSubscribersExtendedCompleted.
                RaiseEvent ImportListSubscribersExtendedCompleted(Me, New ImportListSubscribersExtendedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ImportStatusExtended accepts the same ExtendedImport array as the extended import call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.exacttarget.com/ETWS/ImportStatusExtended", RequestNamespace:="http://ws.exacttarget.com/ETWS/", ResponseNamespace:="http://ws.exacttarget.com/ETWS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImportStatusExtended(ByVal extendedImports() As ExtendedImport) As ETWSResponse
            ' The ExtendedImport array is packed as one argument.
            Dim results() As Object = Me.Invoke("ImportStatusExtended", New Object() {extendedImports})
            ' Casts element 0 to ETWSResponse.
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Function BeginImportStatusExtended(ByVal extendedImports() As ExtendedImport, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts ImportStatusExtended.
            Return Me.BeginInvoke("ImportStatusExtended", New Object() {extendedImports}, callback, asyncState)
        End Function
        
        Public Function EndImportStatusExtended(ByVal asyncResult As System.IAsyncResult) As ETWSResponse
            ' Completes ImportStatusExtended.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Overloads Sub ImportStatusExtendedAsync(ByVal extendedImports() As ExtendedImport)
            Me.ImportStatusExtendedAsync(extendedImports, Nothing)
        End Sub
        
        Public Overloads Sub ImportStatusExtendedAsync(ByVal extendedImports() As ExtendedImport, ByVal userState As Object)
            ' Creates the ImportStatusExtended callback once.
            If (Me.ImportStatusExtendedOperationCompleted Is Nothing) Then
                Me.ImportStatusExtendedOperationCompleted = AddressOf Me.OnImportStatusExtendedOperationCompleted
            End If
            ' Sends the extended status request asynchronously.
            Me.InvokeAsync("ImportStatusExtended", New Object() {extendedImports}, Me.ImportStatusExtendedOperationCompleted, userState)
        End Sub
        
        Private Sub OnImportStatusExtendedOperationCompleted(ByVal arg As Object)
            ' Skips raising without ImportStatusExtendedCompleted handlers.
            If (Not (Me.ImportStatusExtendedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises ImportStatusExtendedCompleted.
                RaiseEvent ImportStatusExtendedCompleted(Me, New ImportStatusExtendedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The five segment operations below share one shape: an ETWSQuery array named
        ''' segmentQueries in, an ETWSResponse out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.exacttarget.com/ETWS/RetrieveSegment", RequestNamespace:="http://ws.exacttarget.com/ETWS/", ResponseNamespace:="http://ws.exacttarget.com/ETWS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveSegment(ByVal segmentQueries() As ETWSQuery) As ETWSResponse
            ' The segment queries are sent as one argument.
            Dim results() As Object = Me.Invoke("RetrieveSegment", New Object() {segmentQueries})
            ' Returns the ETWSResponse for RetrieveSegment.
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Function BeginRetrieveSegment(ByVal segmentQueries() As ETWSQuery, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins RetrieveSegment.
            Return Me.BeginInvoke("RetrieveSegment", New Object() {segmentQueries}, callback, asyncState)
        End Function
        
        Public Function EndRetrieveSegment(ByVal asyncResult As System.IAsyncResult) As ETWSResponse
            ' Ends RetrieveSegment.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Overloads Sub RetrieveSegmentAsync(ByVal segmentQueries() As ETWSQuery)
            Me.RetrieveSegmentAsync(segmentQueries, Nothing)
        End Sub
        
        Public Overloads Sub RetrieveSegmentAsync(ByVal segmentQueries() As ETWSQuery, ByVal userState As Object)
            ' Caches the RetrieveSegment callback.
            If (Me.RetrieveSegmentOperationCompleted Is Nothing) Then
                Me.RetrieveSegmentOperationCompleted = AddressOf Me.OnRetrieveSegmentOperationCompleted
            End If
            ' Queues RetrieveSegment.
            Me.InvokeAsync("RetrieveSegment", New Object() {segmentQueries}, Me.RetrieveSegmentOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveSegmentOperationCompleted(ByVal arg As Object)
            ' Checks RetrieveSegmentCompleted first.
            If (Not (Me.RetrieveSegmentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises RetrieveSegmentCompleted.
                RaiseEvent RetrieveSegmentCompleted(Me, New RetrieveSegmentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Also takes segmentQueries, dispatched under the RetrieveAllSegments action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.exacttarget.com/ETWS/RetrieveAllSegments", RequestNamespace:="http://ws.exacttarget.com/ETWS/", ResponseNamespace:="http://ws.exacttarget.com/ETWS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveAllSegments(ByVal segmentQueries() As ETWSQuery) As ETWSResponse
            ' Query array passed as the single argument.
            Dim results() As Object = Me.Invoke("RetrieveAllSegments", New Object() {segmentQueries})
            ' Returns the RetrieveAllSegments response.
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Function BeginRetrieveAllSegments(ByVal segmentQueries() As ETWSQuery, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts RetrieveAllSegments.
            Return Me.BeginInvoke("RetrieveAllSegments", New Object() {segmentQueries}, callback, asyncState)
        End Function
        
        Public Function EndRetrieveAllSegments(ByVal asyncResult As System.IAsyncResult) As ETWSResponse
            ' Completes RetrieveAllSegments.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Overloads Sub RetrieveAllSegmentsAsync(ByVal segmentQueries() As ETWSQuery)
            Me.RetrieveAllSegmentsAsync(segmentQueries, Nothing)
        End Sub
        
        Public Overloads Sub RetrieveAllSegmentsAsync(ByVal segmentQueries() As ETWSQuery, ByVal userState As Object)
            ' RetrieveAllSegments callback created on demand.
            If (Me.RetrieveAllSegmentsOperationCompleted Is Nothing) Then
                Me.RetrieveAllSegmentsOperationCompleted = AddressOf Me.OnRetrieveAllSegmentsOperationCompleted
            End If
            ' Sends RetrieveAllSegments asynchronously.
            Me.InvokeAsync("RetrieveAllSegments", New Object() {segmentQueries}, Me.RetrieveAllSegmentsOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveAllSegmentsOperationCompleted(ByVal arg As Object)
            ' Raises only with RetrieveAllSegmentsCompleted handlers.
            If (Not (Me.RetrieveAllSegmentsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises RetrieveAllSegmentsCompleted.
                RaiseEvent RetrieveAllSegmentsCompleted(Me, New RetrieveAllSegmentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' RetrieveListSegments: same segmentQueries parameter, its own SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.exacttarget.com/ETWS/RetrieveListSegments", RequestNamespace:="http://ws.exacttarget.com/ETWS/", ResponseNamespace:="http://ws.exacttarget.com/ETWS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveListSegments(ByVal segmentQueries() As ETWSQuery) As ETWSResponse
            ' One packed argument holding the queries.
            Dim results() As Object = Me.Invoke("RetrieveListSegments", New Object() {segmentQueries})
            ' Returns the RetrieveListSegments response.
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Function BeginRetrieveListSegments(ByVal segmentQueries() As ETWSQuery, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts RetrieveListSegments.
            Return Me.BeginInvoke("RetrieveListSegments", New Object() {segmentQueries}, callback, asyncState)
        End Function
        
        Public Function EndRetrieveListSegments(ByVal asyncResult As System.IAsyncResult) As ETWSResponse
            ' Completes RetrieveListSegments.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Overloads Sub RetrieveListSegmentsAsync(ByVal segmentQueries() As ETWSQuery)
            Me.RetrieveListSegmentsAsync(segmentQueries, Nothing)
        End Sub
        
        Public Overloads Sub RetrieveListSegmentsAsync(ByVal segmentQueries() As ETWSQuery, ByVal userState As Object)
            ' Caches the RetrieveListSegments callback.
            If (Me.RetrieveListSegmentsOperationCompleted Is Nothing) Then
                Me.RetrieveListSegmentsOperationCompleted = AddressOf Me.OnRetrieveListSegmentsOperationCompleted
            End If
            ' Queues RetrieveListSegments.
            Me.InvokeAsync("RetrieveListSegments", New Object() {segmentQueries}, Me.RetrieveListSegmentsOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveListSegmentsOperationCompleted(ByVal arg As Object)
            ' Checks RetrieveListSegmentsCompleted for handlers.
            If (Not (Me.RetrieveListSegmentsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises RetrieveListSegmentsCompleted.
                RaiseEvent RetrieveListSegmentsCompleted(Me, New RetrieveListSegmentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' RefreshSegment sends segmentQueries under the RefreshSegment action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.exacttarget.com/ETWS/RefreshSegment", RequestNamespace:="http://ws.exacttarget.com/ETWS/", ResponseNamespace:="http://ws.exacttarget.com/ETWS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RefreshSegment(ByVal segmentQueries() As ETWSQuery) As ETWSResponse
            ' Query array as the only argument.
            Dim results() As Object = Me.Invoke("RefreshSegment", New Object() {segmentQueries})
            ' Returns the RefreshSegment response.
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Function BeginRefreshSegment(ByVal segmentQueries() As ETWSQuery, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts RefreshSegment.
            Return Me.BeginInvoke("RefreshSegment", New Object() {segmentQueries}, callback, asyncState)
        End Function
        
        Public Function EndRefreshSegment(ByVal asyncResult As System.IAsyncResult) As ETWSResponse
            ' Completes RefreshSegment.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Overloads Sub RefreshSegmentAsync(ByVal segmentQueries() As ETWSQuery)
            Me.RefreshSegmentAsync(segmentQueries, Nothing)
        End Sub
        
        Public Overloads Sub RefreshSegmentAsync(ByVal segmentQueries() As ETWSQuery, ByVal userState As Object)
            ' Creates the RefreshSegment callback once.
            If (Me.RefreshSegmentOperationCompleted Is Nothing) Then
                Me.RefreshSegmentOperationCompleted = AddressOf Me.OnRefreshSegmentOperationCompleted
            End If
            ' Queues RefreshSegment.
            Me.InvokeAsync("RefreshSegment", New Object() {segmentQueries}, Me.RefreshSegmentOperationCompleted, userState)
        End Sub
        
        Private Sub OnRefreshSegmentOperationCompleted(ByVal arg As Object)
            ' Raises only with RefreshSegmentCompleted handlers.
            If (Not (Me.RefreshSegmentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises RefreshSegmentCompleted.
                RaiseEvent RefreshSegmentCompleted(Me, New RefreshSegmentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' RefreshListSegments: last of the segment operations, same parameter shape.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.exacttarget.com/ETWS/RefreshListSegments", RequestNamespace:="http://ws.exacttarget.com/ETWS/", ResponseNamespace:="http://ws.exacttarget.com/ETWS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RefreshListSegments(ByVal segmentQueries() As ETWSQuery) As ETWSResponse
            ' One packed argument holding the segment queries.
            Dim results() As Object = Me.Invoke("RefreshListSegments", New Object() {segmentQueries})
            ' Returns the RefreshListSegments response.
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Function BeginRefreshListSegments(ByVal segmentQueries() As ETWSQuery, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts RefreshListSegments.
            Return Me.BeginInvoke("RefreshListSegments", New Object() {segmentQueries}, callback, asyncState)
        End Function
        
        Public Function EndRefreshListSegments(ByVal asyncResult As System.IAsyncResult) As ETWSResponse
            ' Completes RefreshListSegments.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Overloads Sub RefreshListSegmentsAsync(ByVal segmentQueries() As ETWSQuery)
            Me.RefreshListSegmentsAsync(segmentQueries, Nothing)
        End Sub
        
        Public Overloads Sub RefreshListSegmentsAsync(ByVal segmentQueries() As ETWSQuery, ByVal userState As Object)
            ' Caches the RefreshListSegments callback.
            If (Me.RefreshListSegmentsOperationCompleted Is Nothing) Then
                Me.RefreshListSegmentsOperationCompleted = AddressOf Me.OnRefreshListSegmentsOperationCompleted
            End If
            ' Queues RefreshListSegments.
            Me.InvokeAsync("RefreshListSegments", New Object() {segmentQueries}, Me.RefreshListSegmentsOperationCompleted, userState)
        End Sub
        
        Private Sub OnRefreshListSegmentsOperationCompleted(ByVal arg As Object)
            ' Checks RefreshListSegmentsCompleted for handlers.
            If (Not (Me.RefreshListSegmentsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises RefreshListSegmentsCompleted.
                RaiseEvent RefreshListSegmentsCompleted(Me, New RefreshListSegmentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The five group operations below mirror the segment ones, with an ETWSQuery array named
        ''' groupQueries.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.exacttarget.com/ETWS/RetrieveGroup", RequestNamespace:="http://ws.exacttarget.com/ETWS/", ResponseNamespace:="http://ws.exacttarget.com/ETWS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveGroup(ByVal groupQueries() As ETWSQuery) As ETWSResponse
            ' Group queries sent as one argument.
            Dim results() As Object = Me.Invoke("RetrieveGroup", New Object() {groupQueries})
            ' Returns the RetrieveGroup response.
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Function BeginRetrieveGroup(ByVal groupQueries() As ETWSQuery, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts RetrieveGroup.
            Return Me.BeginInvoke("RetrieveGroup", New Object() {groupQueries}, callback, asyncState)
        End Function
        
        Public Function EndRetrieveGroup(ByVal asyncResult As System.IAsyncResult) As ETWSResponse
            ' Completes RetrieveGroup.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Overloads Sub RetrieveGroupAsync(ByVal groupQueries() As ETWSQuery)
            Me.RetrieveGroupAsync(groupQueries, Nothing)
        End Sub
        
        Public Overloads Sub RetrieveGroupAsync(ByVal groupQueries() As ETWSQuery, ByVal userState As Object)
            ' Caches the RetrieveGroup callback.
            If (Me.RetrieveGroupOperationCompleted Is Nothing) Then
                Me.RetrieveGroupOperationCompleted = AddressOf Me.OnRetrieveGroupOperationCompleted
            End If
            ' Queues RetrieveGroup.
            Me.InvokeAsync("RetrieveGroup", New Object() {groupQueries}, Me.RetrieveGroupOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveGroupOperationCompleted(ByVal arg As Object)
            ' Checks RetrieveGroupCompleted first.
            If (Not (Me.RetrieveGroupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises RetrieveGroupCompleted.
                RaiseEvent RetrieveGroupCompleted(Me, New RetrieveGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' RetrieveAllGroups takes groupQueries under its own action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.exacttarget.com/ETWS/RetrieveAllGroups", RequestNamespace:="http://ws.exacttarget.com/ETWS/", ResponseNamespace:="http://ws.exacttarget.com/ETWS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveAllGroups(ByVal groupQueries() As ETWSQuery) As ETWSResponse
            ' Query array as the only argument.
            Dim results() As Object = Me.Invoke("RetrieveAllGroups", New Object() {groupQueries})
            ' Returns the RetrieveAllGroups response.
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Function BeginRetrieveAllGroups(ByVal groupQueries() As ETWSQuery, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts RetrieveAllGroups.
            Return Me.BeginInvoke("RetrieveAllGroups", New Object() {groupQueries}, callback, asyncState)
        End Function
        
        Public Function EndRetrieveAllGroups(ByVal asyncResult As System.IAsyncResult) As ETWSResponse
            ' Completes RetrieveAllGroups.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Overloads Sub RetrieveAllGroupsAsync(ByVal groupQueries() As ETWSQuery)
            Me.RetrieveAllGroupsAsync(groupQueries, Nothing)
        End Sub
        
        Public Overloads Sub RetrieveAllGroupsAsync(ByVal groupQueries() As ETWSQuery, ByVal userState As Object)
            ' RetrieveAllGroups callback created on demand.
            If (Me.RetrieveAllGroupsOperationCompleted Is Nothing) Then
                Me.RetrieveAllGroupsOperationCompleted = AddressOf Me.OnRetrieveAllGroupsOperationCompleted
            End If
            ' Queues RetrieveAllGroups.
            Me.InvokeAsync("RetrieveAllGroups", New Object() {groupQueries}, Me.RetrieveAllGroupsOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveAllGroupsOperationCompleted(ByVal arg As Object)
            ' Raises only with RetrieveAllGroupsCompleted handlers.
            If (Not (Me.RetrieveAllGroupsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises RetrieveAllGroupsCompleted.
                RaiseEvent RetrieveAllGroupsCompleted(Me, New RetrieveAllGroupsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' RetrieveListGroups: groupQueries in, ETWSResponse out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.exacttarget.com/ETWS/RetrieveListGroups", RequestNamespace:="http://ws.exacttarget.com/ETWS/", ResponseNamespace:="http://ws.exacttarget.com/ETWS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveListGroups(ByVal groupQueries() As ETWSQuery) As ETWSResponse
            ' One packed argument holding the group queries.
            Dim results() As Object = Me.Invoke("RetrieveListGroups", New Object() {groupQueries})
            ' Returns the RetrieveListGroups response.
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Function BeginRetrieveListGroups(ByVal groupQueries() As ETWSQuery, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts RetrieveListGroups.
            Return Me.BeginInvoke("RetrieveListGroups", New Object() {groupQueries}, callback, asyncState)
        End Function
        
        Public Function EndRetrieveListGroups(ByVal asyncResult As System.IAsyncResult) As ETWSResponse
            ' Completes RetrieveListGroups.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Overloads Sub RetrieveListGroupsAsync(ByVal groupQueries() As ETWSQuery)
            Me.RetrieveListGroupsAsync(groupQueries, Nothing)
        End Sub
        
        Public Overloads Sub RetrieveListGroupsAsync(ByVal groupQueries() As ETWSQuery, ByVal userState As Object)
            ' Caches the RetrieveListGroups callback.
            If (Me.RetrieveListGroupsOperationCompleted Is Nothing) Then
                Me.RetrieveListGroupsOperationCompleted = AddressOf Me.OnRetrieveListGroupsOperationCompleted
            End If
            ' Queues RetrieveListGroups.
            Me.InvokeAsync("RetrieveListGroups", New Object() {groupQueries}, Me.RetrieveListGroupsOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveListGroupsOperationCompleted(ByVal arg As Object)
            ' Checks RetrieveListGroupsCompleted for handlers.
            If (Not (Me.RetrieveListGroupsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises RetrieveListGroupsCompleted.
                RaiseEvent RetrieveListGroupsCompleted(Me, New RetrieveListGroupsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' RefreshGroup sends groupQueries under the RefreshGroup action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.exacttarget.com/ETWS/RefreshGroup", RequestNamespace:="http://ws.exacttarget.com/ETWS/", ResponseNamespace:="http://ws.exacttarget.com/ETWS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RefreshGroup(ByVal groupQueries() As ETWSQuery) As ETWSResponse
            ' Query array as the single argument.
            Dim results() As Object = Me.Invoke("RefreshGroup", New Object() {groupQueries})
            ' Returns the RefreshGroup response.
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Function BeginRefreshGroup(ByVal groupQueries() As ETWSQuery, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts RefreshGroup.
            Return Me.BeginInvoke("RefreshGroup", New Object() {groupQueries}, callback, asyncState)
        End Function
        
        Public Function EndRefreshGroup(ByVal asyncResult As System.IAsyncResult) As ETWSResponse
            ' Completes RefreshGroup.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Overloads Sub RefreshGroupAsync(ByVal groupQueries() As ETWSQuery)
            Me.RefreshGroupAsync(groupQueries, Nothing)
        End Sub
        
        Public Overloads Sub RefreshGroupAsync(ByVal groupQueries() As ETWSQuery, ByVal userState As Object)
            ' Creates the RefreshGroup callback once.
            If (Me.RefreshGroupOperationCompleted Is Nothing) Then
                Me.RefreshGroupOperationCompleted = AddressOf Me.OnRefreshGroupOperationCompleted
            End If
            ' Queues RefreshGroup.
            Me.InvokeAsync("RefreshGroup", New Object() {groupQueries}, Me.RefreshGroupOperationCompleted, userState)
        End Sub
        
        Private Sub OnRefreshGroupOperationCompleted(ByVal arg As Object)
            ' Raises only with RefreshGroupCompleted handlers.
            If (Not (Me.RefreshGroupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises RefreshGroupCompleted.
                RaiseEvent RefreshGroupCompleted(Me, New RefreshGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' RefreshListGroups: last operation, same groupQueries shape.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.exacttarget.com/ETWS/RefreshListGroups", RequestNamespace:="http://ws.exacttarget.com/ETWS/", ResponseNamespace:="http://ws.exacttarget.com/ETWS/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RefreshListGroups(ByVal groupQueries() As ETWSQuery) As ETWSResponse
            ' One packed argument holding the group queries.
            Dim results() As Object = Me.Invoke("RefreshListGroups", New Object() {groupQueries})
            ' Returns the RefreshListGroups response.
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Function BeginRefreshListGroups(ByVal groupQueries() As ETWSQuery, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts RefreshListGroups.
            Return Me.BeginInvoke("RefreshListGroups", New Object() {groupQueries}, callback, asyncState)
        End Function
        
        Public Function EndRefreshListGroups(ByVal asyncResult As System.IAsyncResult) As ETWSResponse
            ' Completes RefreshListGroups.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ETWSResponse)
        End Function
        
        Public Overloads Sub RefreshListGroupsAsync(ByVal groupQueries() As ETWSQuery)
            Me.RefreshListGroupsAsync(groupQueries, Nothing)
        End Sub
        
        Public Overloads Sub RefreshListGroupsAsync(ByVal groupQueries() As ETWSQuery, ByVal userState As Object)
            ' Caches the RefreshListGroups callback.
            If (Me.RefreshListGroupsOperationCompleted Is Nothing) Then
                Me.RefreshListGroupsOperationCompleted = AddressOf Me.OnRefreshListGroupsOperationCompleted
            End If
            ' Queues RefreshListGroups.
            Me.InvokeAsync("RefreshListGroups", New Object() {groupQueries}, Me.RefreshListGroupsOperationCompleted, userState)
        End Sub
        
        Private Sub OnRefreshListGroupsOperationCompleted(ByVal arg As Object)
            ' Checks RefreshListGroupsCompleted for handlers.
            If (Not (Me.RefreshListGroupsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises RefreshListGroupsCompleted.
                RaiseEvent RefreshListGroupsCompleted(Me, New RefreshListGroupsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class unchanged. Pass the same userState given to one of the Async
        ''' methods to cancel that pending call; its Completed event then reports Cancelled. It has
        ''' no effect on Begin/End calls or on blocking calls.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an address counts as local for the credential rules in the constructor
        ''' and the Url setter. Its result depends only on the parsed host and port.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal serviceUrl As String) As Boolean
            ' A Nothing address returns False before reaching the Uri constructor, which would
            ' throw on it.
            If ((serviceUrl Is Nothing)  _
                        OrElse (serviceUrl Is String.Empty)) Then
                Return false
            End If
            ' Parsing needs an absolute URI; a relative or malformed address throws
            ' UriFormatException here, and the exception propagates out of the constructor or the
            ' Url setter.
            Dim wsUri As System.Uri = New System.Uri(serviceUrl)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Every address that fails either test is treated as remote.
            Return false
        End Function
    End Class
    
End Namespace
