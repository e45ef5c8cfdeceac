' Wraps a remote SOAP service as a client class: each remote operation can be called as a blocking
' method, as a Begin/End pair, or as an event-based Async call. Every form passes an operation
' name and an ordered argument array to the SoapHttpClientProtocol base, which writes the request
' and parses the reply. The blocking and End forms convert the first element of the returned
' object array to the declared return type. The Async forms create one private SendOrPostCallback
' per operation on first use. That callback turns the base's InvokeCompletedEventArgs into a typed
' Completed event, raised only when someone has subscribed. The constructor reads the endpoint
' from an application-level instance, and the shadowed Url and UseDefaultCredentials properties
' share a private flag: default credentials are turned on for a localhost endpoint on port 1024 or
' above, and turned off again when the address moves away, unless a caller set them.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ws_WCInternalService
    
    ''' <summary>
    ''' The binding name and namespace declared here are what the base pairs with the SOAP method
    ''' attributes below. DebuggerStepThrough makes the debugger step over these members instead of
    ''' into them. DesignerCategory "code" keeps the designer from opening the class as a component
    ''' surface.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WCInternalServiceSoap", [Namespace]:="http://internalservice.example/")>  _
    Public Class WCInternalService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds the completion delegate for the GetLatestSyvaTixFileVersion Async call. This field
        ''' and each ...OperationCompleted field below start as Nothing and are filled on the first
        ''' Async call for their operation. None of them is ever cleared, so all later calls of that
        ''' operation share one delegate that points at the matching On...OperationCompleted method.
        ''' </summary>
        Private GetLatestSyvaTixFileVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBelbeNixDownloadZipURLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFileVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetWCSettingsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetWCSettingsValueOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetConnectionStringOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBandWidthTestURLOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SendMail and SendMailBasic keep separate delegates, so their completions reach different
        ''' handlers and different events, even though both report a Boolean.
        ''' </summary>
        Private SendMailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendMailBasicOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStandardReportsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCustomReportsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AutoGenerateInvoicesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AutoGenerateEventInvoicesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AutoGenerateOneTimeInvoicesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetWCIISLogDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetZipCodeDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBannerAdsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStandardCategoriesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetWebSiteFolderSizeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetWebSiteFolderSizeWithoutLogFilesInGigsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetWebsiteLogFileFolderSizeInGigsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetLogFileFolderSizeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCommonAndCustomVirtualURLSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRestrictedURLCharactersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCharacterToReplaceSpacesWithInURLPathOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetURLSafeStringWithSpaceCharacterReplacementOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RecordWCErrorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials counts as chosen by a caller. True means the Url
        ''' setter must leave credentials alone. False means the value was set automatically by the
        ''' constructor for a local address, so it may be withdrawn when the address changes.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Sets the endpoint and picks the starting credential mode. The order matters: the address
        ''' is stored first, credentials are then chosen from that address, and the flag is written
        ''' last so that it shows whether the choice was automatic.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowed setter below. The flag is still at its
            ' default of False here, so that setter clears default credentials only if the base's
            ' earlier address already counted as local and the new one does not.
            Me.Url = Global.BelreNo.WC_ApplicationManager.ApplicationInstance.QuadaTix_ws_WCInternalService_WCInternalService
            ' New Uri inside the check throws UriFormatException for a value that is not an
            ' absolute URI, so a malformed setting value makes construction fail here.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed setter, which also sets the flag to True. The
                ' next line must come after it to mark the choice as automatic. If the two lines
                ' were swapped, the flag would stay True and the Url setter would never withdraw
                ' these credentials.
                Me.UseDefaultCredentials = true
                ' False marks the credentials as automatic, which lets the Url setter withdraw
                ' them if the address later moves off localhost.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote address the flag is set True even though no credentials were
                ' chosen. As a result, a later Url change never touches UseDefaultCredentials on
                ' an instance built this way.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that every address change made through this class, including the
        ''' one in the constructor, passes through the credential rule below. Code that holds this
        ''' object as a SoapHttpClientProtocol or WebClientProtocol reaches the base property
        ''' instead and skips that rule.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold. Example: the constructor turned credentials on
                ' for a localhost address on port 8080, and the new value points at another host,
                ' so credentials are switched off. Moving from one localhost port of 1024 or above
                ' to another leaves them on. So does any change after UseDefaultCredentials was
                ' set explicitly.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly, not through Me.UseDefaultCredentials, so
                    ' the flag stays False. Going through the shadowed setter would mark this
                    ' automatic change as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored only after the check, because the check must still see
                ' the old address in MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment through this property, True or False, counts as explicit and stops the
        ''' Url setter from changing credentials afterwards. As with Url, an assignment through a
        ''' base-typed reference bypasses this setter and leaves the flag unchanged.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' The flag is set back to False only in the constructor, so once a caller sets
                ' credentials here, that choice holds for the life of the instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event is raised by its matching On...OperationCompleted handler when an
        ''' Async call ends, whether it succeeded, failed or was cancelled. None of them is raised
        ''' for the blocking or Begin/End forms, which return their results to the caller directly.
        ''' </summary>
        Public Event GetLatestSyvaTixFileVersionCompleted As GetLatestSyvaTixFileVersionCompletedEventHandler
        
        Public Event GetBelbeNixDownloadZipURLCompleted As GetBelbeNixDownloadZipURLCompletedEventHandler
        
        Public Event GetFileVersionCompleted As GetFileVersionCompletedEventHandler
        
        Public Event GetWCSettingsCompleted As GetWCSettingsCompletedEventHandler
        
        Public Event GetWCSettingsValueCompleted As GetWCSettingsValueCompletedEventHandler
        
        Public Event GetConnectionStringCompleted As GetConnectionStringCompletedEventHandler
        
        Public Event GetBandWidthTestURLCompleted As GetBandWidthTestURLCompletedEventHandler
        
        Public Event SendMailCompleted As SendMailCompletedEventHandler
        
        Public Event SendMailBasicCompleted As SendMailBasicCompletedEventHandler
        
        Public Event GetStandardReportsCompleted As GetStandardReportsCompletedEventHandler
        
        Public Event GetCustomReportsCompleted As GetCustomReportsCompletedEventHandler
        
        Public Event AutoGenerateInvoicesCompleted As AutoGenerateInvoicesCompletedEventHandler
        
        Public Event AutoGenerateEventInvoicesCompleted As AutoGenerateEventInvoicesCompletedEventHandler
        
        Public Event AutoGenerateOneTimeInvoicesCompleted As AutoGenerateOneTimeInvoicesCompletedEventHandler
        
        Public Event GetWCIISLogDataCompleted As GetWCIISLogDataCompletedEventHandler
        
        Public Event GetZipCodeDataCompleted As GetZipCodeDataCompletedEventHandler
        
        Public Event GetBannerAdsCompleted As GetBannerAdsCompletedEventHandler
        
        Public Event GetStandardCategoriesCompleted As GetStandardCategoriesCompletedEventHandler
        
        Public Event GetWebSiteFolderSizeCompleted As GetWebSiteFolderSizeCompletedEventHandler
        
        Public Event GetWebSiteFolderSizeWithoutLogFilesInGigsCompleted As GetWebSiteFolderSizeWithoutLogFilesInGigsCompletedEventHandler
        
        Public Event GetWebsiteLogFileFolderSizeInGigsCompleted As GetWebsiteLogFileFolderSizeInGigsCompletedEventHandler
        
        Public Event GetLogFileFolderSizeCompleted As GetLogFileFolderSizeCompletedEventHandler
        
        Public Event GetCommonAndCustomVirtualURLSCompleted As GetCommonAndCustomVirtualURLSCompletedEventHandler
        
        Public Event GetRestrictedURLCharactersCompleted As GetRestrictedURLCharactersCompletedEventHandler
        
        Public Event GetCharacterToReplaceSpacesWithInURLPathCompleted As GetCharacterToReplaceSpacesWithInURLPathCompletedEventHandler
        
        Public Event GetURLSafeStringWithSpaceCharacterReplacementCompleted As GetURLSafeStringWithSpaceCharacterReplacementCompletedEventHandler
        
        Public Event RecordWCErrorCompleted As RecordWCErrorCompletedEventHandler
        
        ''' <summary>
        ''' The SOAP action, the request and response namespaces, Literal use and Wrapped style on
        ''' this attribute decide how the base writes the call: both arguments go inside one element
        ''' named after the operation. Invoke finds this description by the name string it is given.
        ''' Renaming the method without changing that string in all three request forms breaks the
        ''' call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://internalservice.example/GetLatestSyvaTixFileVersion", RequestNamespace:="http://internalservice.example/", ResponseNamespace:="http://internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLatestSyvaTixFileVersion(ByVal PassKey As String, ByVal BetaVersion As Boolean) As String
            ' The array order must follow this method's parameter order, because the base maps
            ' array slots to the parameters of the named method when it writes the XML. Invoke
            ' blocks until the reply arrives. It throws SoapException when the server replies with
            ' an error, and WebException when the transport fails.
            Dim results() As Object = Me.Invoke("GetLatestSyvaTixFileVersion", New Object() {PassKey, BetaVersion})
            ' results(0) holds the operation's return element. Any out values would follow it, but
            ' this operation has none.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. callback is called when the request finishes,
        ''' and asyncState comes back to it as IAsyncResult.AsyncState.
        ''' </summary>
        Public Function BeginGetLatestSyvaTixFileVersion(ByVal PassKey As String, ByVal BetaVersion As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetLatestSyvaTixFileVersion", New Object() {PassKey, BetaVersion}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult that BeginGetLatestSyvaTixFileVersion returned on this
        ''' same instance. It waits if the request is still running, and rethrows any server or
        ''' transport error from that request.
        ''' </summary>
        Public Function EndGetLatestSyvaTixFileVersion(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing, so the Completed event's UserState is Nothing for calls
        ''' started through this overload.
        ''' </summary>
        Public Overloads Sub GetLatestSyvaTixFileVersionAsync(ByVal PassKey As String, ByVal BetaVersion As Boolean)
            Me.GetLatestSyvaTixFileVersionAsync(PassKey, BetaVersion, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once. The reply is reported through GetLatestSyvaTixFileVersionCompleted
        ''' instead of a return value, and any error is placed in the event arguments instead of
        ''' being thrown.
        ''' </summary>
        Public Overloads Sub GetLatestSyvaTixFileVersionAsync(ByVal PassKey As String, ByVal BetaVersion As Boolean, ByVal userState As Object)
            ' The completion delegate is made on first use and kept in its field, so repeated
            ' calls do not create a new delegate each time.
            If (Me.GetLatestSyvaTixFileVersionOperationCompleted Is Nothing) Then
                Me.GetLatestSyvaTixFileVersionOperationCompleted = AddressOf Me.OnGetLatestSyvaTixFileVersionOperationCompleted
            End If
            ' The base keeps userState with the pending request so that CancelAsync(userState) can
            ' find it. It calls the cached delegate through the synchronization context captured
            ' here, so a caller on a UI thread gets the completion back on that thread.
            Me.InvokeAsync("GetLatestSyvaTixFileVersion", New Object() {PassKey, BetaVersion}, Me.GetLatestSyvaTixFileVersionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the outcome of one Async call. The base always passes an
        ''' InvokeCompletedEventArgs as arg, which is why the cast below has no type check.
        ''' </summary>
        Private Sub OnGetLatestSyvaTixFileVersionOperationCompleted(ByVal arg As Object)
            ' GetLatestSyvaTixFileVersionCompletedEvent is the hidden delegate field
            ' Visual Basic creates for the event. Testing it skips building arguments that no one
            ' would read.
            If (Not (Me.GetLatestSyvaTixFileVersionCompletedEvent) Is Nothing) Then
                ' invokeArgs.Results is the same object array the blocking form reads, with the
                ' string in its first slot. Error and Cancelled tell whether that slot can be
                ' used.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments receive the raw Results array together with Error, Cancelled
                ' and UserState, so subscribers see exactly what the base reported.
                RaiseEvent GetLatestSyvaTixFileVersionCompleted(Me, New GetLatestSyvaTixFileVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same PassKey and BetaVersion pair as GetLatestSyvaTixFileVersion. The
        ''' returned String is handed back as received; nothing here checks that it forms a valid
        ''' address.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://internalservice.example/GetBelbeNixDownloadZipURL", RequestNamespace:="http://internalservice.example/", ResponseNamespace:="http://internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBelbeNixDownloadZipURL(ByVal PassKey As String, ByVal BetaVersion As Boolean) As String
            ' Sends the same two values, in the same order, as the version query above. Only the
            ' operation name differs, and with it the SOAP action taken from this method's
            ' attribute.
            Dim results() As Object = Me.Invoke("GetBelbeNixDownloadZipURL", New Object() {PassKey, BetaVersion})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Returns an IAsyncResult at once. The caller must pass it to EndGetBelbeNixDownloadZipURL
        ''' on this same instance to get the string or the error.
        ''' </summary>
        Public Function BeginGetBelbeNixDownloadZipURL(ByVal PassKey As String, ByVal BetaVersion As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetBelbeNixDownloadZipURL", New Object() {PassKey, BetaVersion}, callback, asyncState)
        End Function
        
        Public Function EndGetBelbeNixDownloadZipURL(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetBelbeNixDownloadZipURLAsync(ByVal PassKey As String, ByVal BetaVersion As Boolean)
            Me.GetBelbeNixDownloadZipURLAsync(PassKey, BetaVersion, Nothing)
        End Sub
        
        ''' <summary>
        ''' Only this form reports through GetBelbeNixDownloadZipURLCompleted. The blocking and
        ''' Begin/End forms return the string to their caller instead.
        ''' </summary>
        Public Overloads Sub GetBelbeNixDownloadZipURLAsync(ByVal PassKey As String, ByVal BetaVersion As Boolean, ByVal userState As Object)
            If (Me.GetBelbeNixDownloadZipURLOperationCompleted Is Nothing) Then
                Me.GetBelbeNixDownloadZipURLOperationCompleted = AddressOf Me.OnGetBelbeNixDownloadZipURLOperationCompleted
            End If
            Me.InvokeAsync("GetBelbeNixDownloadZipURL", New Object() {PassKey, BetaVersion}, Me.GetBelbeNixDownloadZipURLOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBelbeNixDownloadZipURLOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the result of an Async call is dropped, together with any error
            ' it carried.
            If (Not (Me.GetBelbeNixDownloadZipURLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBelbeNixDownloadZipURLCompleted(Me, New GetBelbeNixDownloadZipURLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Asks for the version of one named file. FileNameAndExtension is sent as given, with no
        ''' trimming or checks on this side, and the reply comes back as a plain string that is not
        ''' parsed into a Version.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://internalservice.example/GetFileVersion", RequestNamespace:="http://internalservice.example/", ResponseNamespace:="http://internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFileVersion(ByVal PassKey As String, ByVal FileNameAndExtension As String) As String
            ' PassKey goes first and FileNameAndExtension second, matching the parameter list.
            ' Swapping them in any of the three request forms would still compile but would send
            ' each value under the other's element name.
            Dim results() As Object = Me.Invoke("GetFileVersion", New Object() {PassKey, FileNameAndExtension})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetFileVersion(ByVal PassKey As String, ByVal FileNameAndExtension As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFileVersion", New Object() {PassKey, FileNameAndExtension}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Casts the first result slot back to String. For Begin/End callers, this is where a
        ''' server error or a broken connection surfaces as an exception.
        ''' </summary>
        Public Function EndGetFileVersion(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFileVersionAsync(ByVal PassKey As String, ByVal FileNameAndExtension As String)
            Me.GetFileVersionAsync(PassKey, FileNameAndExtension, Nothing)
        End Sub
        
        Public Overloads Sub GetFileVersionAsync(ByVal PassKey As String, ByVal FileNameAndExtension As String, ByVal userState As Object)
            If (Me.GetFileVersionOperationCompleted Is Nothing) Then
                Me.GetFileVersionOperationCompleted = AddressOf Me.OnGetFileVersionOperationCompleted
            End If
            ' The PassKey and file name pair is packed again here. This array is the one that
            ' actually travels, so it must stay in step with the blocking method's parameters.
            Me.InvokeAsync("GetFileVersion", New Object() {PassKey, FileNameAndExtension}, Me.GetFileVersionOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFileVersionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFileVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFileVersionCompleted(Me, New GetFileVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a whole DataSet rather than one value. The DataSet is read from the reply schema
        ''' and all, so its tables and columns come from the service and are not fixed by this
        ''' class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://internalservice.example/GetWCSettings", RequestNamespace:="http://internalservice.example/", ResponseNamespace:="http://internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWCSettings(ByVal LicenseKey As String, ByVal PassKey As String) As System.Data.DataSet
            ' LicenseKey comes before PassKey in this operation, the reverse of the PassKey-first
            ' order used by most calls here.
            Dim results() As Object = Me.Invoke("GetWCSettings", New Object() {LicenseKey, PassKey})
            ' CType only narrows the Object reference to DataSet. A Nothing result passes through
            ' as Nothing, so callers should test for it before reading Tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetWCSettings(ByVal LicenseKey As String, ByVal PassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetWCSettings", New Object() {LicenseKey, PassKey}, callback, asyncState)
        End Function
        
        Public Function EndGetWCSettings(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetWCSettingsAsync(ByVal LicenseKey As String, ByVal PassKey As String)
            Me.GetWCSettingsAsync(LicenseKey, PassKey, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState travels unchanged into the event arguments, so a caller with several settings
        ''' requests running at once can tell their replies apart by it.
        ''' </summary>
        Public Overloads Sub GetWCSettingsAsync(ByVal LicenseKey As String, ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetWCSettingsOperationCompleted Is Nothing) Then
                Me.GetWCSettingsOperationCompleted = AddressOf Me.OnGetWCSettingsOperationCompleted
            End If
            Me.InvokeAsync("GetWCSettings", New Object() {LicenseKey, PassKey}, Me.GetWCSettingsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetWCSettingsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetWCSettingsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetWCSettingsCompleted(Me, New GetWCSettingsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Fetches a single setting by name. Unlike most operations here, PassKey is the third
        ''' argument, after LicenseKey and SettingName.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://internalservice.example/GetWCSettingsValue", RequestNamespace:="http://internalservice.example/", ResponseNamespace:="http://internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWCSettingsValue(ByVal LicenseKey As String, ByVal SettingName As String, ByVal PassKey As String) As String
            ' Three slots in the order LicenseKey, SettingName, PassKey. The Begin and Async forms
            ' repeat this order and must keep it.
            Dim results() As Object = Me.Invoke("GetWCSettingsValue", New Object() {LicenseKey, SettingName, PassKey})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetWCSettingsValue(ByVal LicenseKey As String, ByVal SettingName As String, ByVal PassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetWCSettingsValue", New Object() {LicenseKey, SettingName, PassKey}, callback, asyncState)
        End Function
        
        Public Function EndGetWCSettingsValue(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The short overload passes Nothing as userState, so GetWCSettingsValueCompleted reports a
        ''' UserState of Nothing for requests started through it.
        ''' </summary>
        Public Overloads Sub GetWCSettingsValueAsync(ByVal LicenseKey As String, ByVal SettingName As String, ByVal PassKey As String)
            Me.GetWCSettingsValueAsync(LicenseKey, SettingName, PassKey, Nothing)
        End Sub
        
        Public Overloads Sub GetWCSettingsValueAsync(ByVal LicenseKey As String, ByVal SettingName As String, ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetWCSettingsValueOperationCompleted Is Nothing) Then
                Me.GetWCSettingsValueOperationCompleted = AddressOf Me.OnGetWCSettingsValueOperationCompleted
            End If
            ' The cached delegate hands control to OnGetWCSettingsValueOperationCompleted when the
            ' request ends, whether it succeeded, failed or was cancelled.
            Me.InvokeAsync("GetWCSettingsValue", New Object() {LicenseKey, SettingName, PassKey}, Me.GetWCSettingsValueOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetWCSettingsValueOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetWCSettingsValueCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied from the base's arguments
                ' into this operation's own argument type before subscribers see them.
                RaiseEvent GetWCSettingsValueCompleted(Me, New GetWCSettingsValueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns the connection string exactly as the service sends it. This class neither checks
        ''' nor caches it, so every call is a new round trip to the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://internalservice.example/GetConnectionString", RequestNamespace:="http://internalservice.example/", ResponseNamespace:="http://internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetConnectionString(ByVal LicenseKey As String, ByVal PassKey As String) As String
            ' LicenseKey then PassKey, the same order as GetWCSettings.
            Dim results() As Object = Me.Invoke("GetConnectionString", New Object() {LicenseKey, PassKey})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetConnectionString(ByVal LicenseKey As String, ByVal PassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetConnectionString", New Object() {LicenseKey, PassKey}, callback, asyncState)
        End Function
        
        Public Function EndGetConnectionString(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetConnectionStringAsync(ByVal LicenseKey As String, ByVal PassKey As String)
            Me.GetConnectionStringAsync(LicenseKey, PassKey, Nothing)
        End Sub
        
        Public Overloads Sub GetConnectionStringAsync(ByVal LicenseKey As String, ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetConnectionStringOperationCompleted Is Nothing) Then
                Me.GetConnectionStringOperationCompleted = AddressOf Me.OnGetConnectionStringOperationCompleted
            End If
            ' The reply reaches GetConnectionStringCompleted through the delegate cached in
            ' GetConnectionStringOperationCompleted, created here on the first Async call.
            Me.InvokeAsync("GetConnectionString", New Object() {LicenseKey, PassKey}, Me.GetConnectionStringOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetConnectionStringOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetConnectionStringCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetConnectionStringCompleted(Me, New GetConnectionStringCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The one operation here that takes no arguments at all, not even PassKey, so its request
        ''' body is just the empty operation element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://internalservice.example/GetBandWidthTestURL", RequestNamespace:="http://internalservice.example/", ResponseNamespace:="http://internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBandWidthTestURL() As String
            ' In Visual Basic an array bound names the last index, so New Object(-1) {} has zero
            ' elements. That tells Invoke there are no parameters to write.
            Dim results() As Object = Me.Invoke("GetBandWidthTestURL", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetBandWidthTestURL(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetBandWidthTestURL", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetBandWidthTestURL(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' With no arguments to forward, this overload only supplies Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetBandWidthTestURLAsync()
            Me.GetBandWidthTestURLAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetBandWidthTestURLAsync(ByVal userState As Object)
            If (Me.GetBandWidthTestURLOperationCompleted Is Nothing) Then
                Me.GetBandWidthTestURLOperationCompleted = AddressOf Me.OnGetBandWidthTestURLOperationCompleted
            End If
            ' The empty array appears in all three request forms. Adding a parameter to this
            ' operation later means changing all three arrays along with the blocking method's
            ' signature.
            Me.InvokeAsync("GetBandWidthTestURL", New Object(-1) {}, Me.GetBandWidthTestURLOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBandWidthTestURLOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBandWidthTestURLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBandWidthTestURLCompleted(Me, New GetBandWidthTestURLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one message with an optional attachment and returns the Boolean the service
        ''' reports. The base64Binary data type makes the serializer write the attachment bytes as
        ''' base64 text inside the XML, which grows them by about a third. For example, a 300,000
        ''' byte file adds about 400,000 characters to the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://internalservice.example/SendMail", RequestNamespace:="http://internalservice.example/", ResponseNamespace:="http://internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendMail(ByVal PassKey As String, ByVal EmailTo As String, ByVal EmailToDisplayName As String, ByVal EmailFrom As String, ByVal EmailFromDisplayName As String, ByVal Message As String, ByVal Subject As String, ByVal IsHTML As Boolean, ByVal HasAttachments As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal AttachmentFileBinaryArray() As Byte, ByVal AttachmentFileNameWithExtension As String) As Boolean
            ' Eleven values in parameter order. HasAttachments and the byte array are sent
            ' independently, and nothing here checks that they agree, so the service receives
            ' exactly what the caller passed.
            Dim results() As Object = Me.Invoke("SendMail", New Object() {PassKey, EmailTo, EmailToDisplayName, EmailFrom, EmailFromDisplayName, Message, Subject, IsHTML, HasAttachments, AttachmentFileBinaryArray, AttachmentFileNameWithExtension})
            ' The Boolean comes back boxed in results(0) and is unboxed by CType. If Invoke
            ' throws, no Boolean is returned at all.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The Begin and Async forms carry no XmlElement attribute of their own. The base still
        ''' writes the bytes as base64, because it serializes using the blocking SendMail method's
        ''' description, found through the name passed as the first argument.
        ''' </summary>
        Public Function BeginSendMail(ByVal PassKey As String, ByVal EmailTo As String, ByVal EmailToDisplayName As String, ByVal EmailFrom As String, ByVal EmailFromDisplayName As String, ByVal Message As String, ByVal Subject As String, ByVal IsHTML As Boolean, ByVal HasAttachments As Boolean, ByVal AttachmentFileBinaryArray() As Byte, ByVal AttachmentFileNameWithExtension As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SendMail", New Object() {PassKey, EmailTo, EmailToDisplayName, EmailFrom, EmailFromDisplayName, Message, Subject, IsHTML, HasAttachments, AttachmentFileBinaryArray, AttachmentFileNameWithExtension}, callback, asyncState)
        End Function
        
        Public Function EndSendMail(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub SendMailAsync(ByVal PassKey As String, ByVal EmailTo As String, ByVal EmailToDisplayName As String, ByVal EmailFrom As String, ByVal EmailFromDisplayName As String, ByVal Message As String, ByVal Subject As String, ByVal IsHTML As Boolean, ByVal HasAttachments As Boolean, ByVal AttachmentFileBinaryArray() As Byte, ByVal AttachmentFileNameWithExtension As String)
            Me.SendMailAsync(PassKey, EmailTo, EmailToDisplayName, EmailFrom, EmailFromDisplayName, Message, Subject, IsHTML, HasAttachments, AttachmentFileBinaryArray, AttachmentFileNameWithExtension, Nothing)
        End Sub
        
        ''' <summary>
        ''' The array holds a reference to the caller's byte array until the request is written, so
        ''' changes the caller makes to those bytes while the call is pending can reach the request.
        ''' </summary>
        Public Overloads Sub SendMailAsync(ByVal PassKey As String, ByVal EmailTo As String, ByVal EmailToDisplayName As String, ByVal EmailFrom As String, ByVal EmailFromDisplayName As String, ByVal Message As String, ByVal Subject As String, ByVal IsHTML As Boolean, ByVal HasAttachments As Boolean, ByVal AttachmentFileBinaryArray() As Byte, ByVal AttachmentFileNameWithExtension As String, ByVal userState As Object)
            If (Me.SendMailOperationCompleted Is Nothing) Then
                Me.SendMailOperationCompleted = AddressOf Me.OnSendMailOperationCompleted
            End If
            Me.InvokeAsync("SendMail", New Object() {PassKey, EmailTo, EmailToDisplayName, EmailFrom, EmailFromDisplayName, Message, Subject, IsHTML, HasAttachments, AttachmentFileBinaryArray, AttachmentFileNameWithExtension}, Me.SendMailOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendMailOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendMailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendMailCompleted(Me, New SendMailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SendMail without the attachment fields: eight values ending with IsHTML. It is a
        ''' separate remote operation with its own SOAP action, not a call to SendMail with empty
        ''' attachment values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://internalservice.example/SendMailBasic", RequestNamespace:="http://internalservice.example/", ResponseNamespace:="http://internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendMailBasic(ByVal PassKey As String, ByVal EmailTo As String, ByVal EmailToDisplayName As String, ByVal EmailFrom As String, ByVal EmailFromDisplayName As String, ByVal Message As String, ByVal Subject As String, ByVal IsHTML As Boolean) As Boolean
            Dim results() As Object = Me.Invoke("SendMailBasic", New Object() {PassKey, EmailTo, EmailToDisplayName, EmailFrom, EmailFromDisplayName, Message, Subject, IsHTML})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginSendMailBasic(ByVal PassKey As String, ByVal EmailTo As String, ByVal EmailToDisplayName As String, ByVal EmailFrom As String, ByVal EmailFromDisplayName As String, ByVal Message As String, ByVal Subject As String, ByVal IsHTML As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SendMailBasic", New Object() {PassKey, EmailTo, EmailToDisplayName, EmailFrom, EmailFromDisplayName, Message, Subject, IsHTML}, callback, asyncState)
        End Function
        
        Public Function EndSendMailBasic(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub SendMailBasicAsync(ByVal PassKey As String, ByVal EmailTo As String, ByVal EmailToDisplayName As String, ByVal EmailFrom As String, ByVal EmailFromDisplayName As String, ByVal Message As String, ByVal Subject As String, ByVal IsHTML As Boolean)
            Me.SendMailBasicAsync(PassKey, EmailTo, EmailToDisplayName, EmailFrom, EmailFromDisplayName, Message, Subject, IsHTML, Nothing)
        End Sub
        
        Public Overloads Sub SendMailBasicAsync(ByVal PassKey As String, ByVal EmailTo As String, ByVal EmailToDisplayName As String, ByVal EmailFrom As String, ByVal EmailFromDisplayName As String, ByVal Message As String, ByVal Subject As String, ByVal IsHTML As Boolean, ByVal userState As Object)
            If (Me.SendMailBasicOperationCompleted Is Nothing) Then
                Me.SendMailBasicOperationCompleted = AddressOf Me.OnSendMailBasicOperationCompleted
            End If
            ' Its completion reaches SendMailBasicCompleted, not SendMailCompleted, because it
            ' uses its own cached delegate.
            Me.InvokeAsync("SendMailBasic", New Object() {PassKey, EmailTo, EmailToDisplayName, EmailFrom, EmailFromDisplayName, Message, Subject, IsHTML}, Me.SendMailBasicOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendMailBasicOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendMailBasicCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendMailBasicCompleted(Me, New SendMailBasicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only PassKey and returns a DataSet. GetCustomReports below has the same shape, and
        ''' the two differ only in the operation name sent to the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://internalservice.example/GetStandardReports", RequestNamespace:="http://internalservice.example/", ResponseNamespace:="http://internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStandardReports(ByVal PassKey As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GetStandardReports", New Object() {PassKey})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetStandardReports(ByVal PassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStandardReports", New Object() {PassKey}, callback, asyncState)
        End Function
        
        Public Function EndGetStandardReports(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetStandardReportsAsync(ByVal PassKey As String)
            Me.GetStandardReportsAsync(PassKey, Nothing)
        End Sub
        
        Public Overloads Sub GetStandardReportsAsync(ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetStandardReportsOperationCompleted Is Nothing) Then
                Me.GetStandardReportsOperationCompleted = AddressOf Me.OnGetStandardReportsOperationCompleted
            End If
            ' userState may be any object, including Nothing. It comes back unchanged in
            ' GetStandardReportsCompleted and is also the token CancelAsync uses to find this
            ' request.
            Me.InvokeAsync("GetStandardReports", New Object() {PassKey}, Me.GetStandardReportsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStandardReportsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStandardReportsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStandardReportsCompleted(Me, New GetStandardReportsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same arguments and return type as GetStandardReports. Only the operation name, and with
        ''' it the SOAP action, differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://internalservice.example/GetCustomReports", RequestNamespace:="http://internalservice.example/", ResponseNamespace:="http://internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomReports(ByVal PassKey As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GetCustomReports", New Object() {PassKey})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetCustomReports(ByVal PassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCustomReports", New Object() {PassKey}, callback, asyncState)
        End Function
        
        Public Function EndGetCustomReports(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetCustomReportsAsync(ByVal PassKey As String)
            Me.GetCustomReportsAsync(PassKey, Nothing)
        End Sub
        
        Public Overloads Sub GetCustomReportsAsync(ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetCustomReportsOperationCompleted Is Nothing) Then
                Me.GetCustomReportsOperationCompleted = AddressOf Me.OnGetCustomReportsOperationCompleted
            End If
            Me.InvokeAsync("GetCustomReports", New Object() {PassKey}, Me.GetCustomReportsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCustomReportsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCustomReportsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCustomReportsCompleted(Me, New GetCustomReportsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The largest request here: thirteen values, including a DataSet, a Date, two Integers and
        ''' a flag, returned as one string. The DataSet is written whole into the request, so its
        ''' size drives the size of the call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://internalservice.example/AutoGenerateInvoices", RequestNamespace:="http://internalservice.example/", ResponseNamespace:="http://internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AutoGenerateInvoices(ByVal PassKey As String, ByVal ds As System.Data.DataSet, ByVal LicenseKey As String, ByVal DatabaseName As String, ByVal EmailtoNotify As String, ByVal UserName As String, ByVal ConnectionString As String, ByVal BatchNumber As String, ByVal InvoiceDate As Date, ByVal AnchorMonth As Integer, ByVal ApplyYear As Integer, ByVal memo As String, ByVal IncludeManualInvoicesInDuplicateChecker As Boolean) As String
            ' Order matters most here because several neighbours share a type. Six of the
            ' parameters are strings, and AnchorMonth and ApplyYear are both Integers, so a slip
            ' in order compiles and still sends wrong values. For example, swapping AnchorMonth =
            ' 3 and ApplyYear = 7 would send 7 as the month and 3 as the year.
            Dim results() As Object = Me.Invoke("AutoGenerateInvoices", New Object() {PassKey, ds, LicenseKey, DatabaseName, EmailtoNotify, UserName, ConnectionString, BatchNumber, InvoiceDate, AnchorMonth, ApplyYear, memo, IncludeManualInvoicesInDuplicateChecker})
            ' The string result is returned as is. Nothing on this side reads it for success or
            ' failure, so callers must judge it themselves.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Returns before the server finishes, so the calling thread is free while the batch runs.
        ''' The string only becomes available through EndAutoGenerateInvoices.
        ''' </summary>
        Public Function BeginAutoGenerateInvoices(ByVal PassKey As String, ByVal ds As System.Data.DataSet, ByVal LicenseKey As String, ByVal DatabaseName As String, ByVal EmailtoNotify As String, ByVal UserName As String, ByVal ConnectionString As String, ByVal BatchNumber As String, ByVal InvoiceDate As Date, ByVal AnchorMonth As Integer, ByVal ApplyYear As Integer, ByVal memo As String, ByVal IncludeManualInvoicesInDuplicateChecker As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AutoGenerateInvoices", New Object() {PassKey, ds, LicenseKey, DatabaseName, EmailtoNotify, UserName, ConnectionString, BatchNumber, InvoiceDate, AnchorMonth, ApplyYear, memo, IncludeManualInvoicesInDuplicateChecker}, callback, asyncState)
        End Function
        
        Public Function EndAutoGenerateInvoices(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub AutoGenerateInvoicesAsync(ByVal PassKey As String, ByVal ds As System.Data.DataSet, ByVal LicenseKey As String, ByVal DatabaseName As String, ByVal EmailtoNotify As String, ByVal UserName As String, ByVal ConnectionString As String, ByVal BatchNumber As String, ByVal InvoiceDate As Date, ByVal AnchorMonth As Integer, ByVal ApplyYear As Integer, ByVal memo As String, ByVal IncludeManualInvoicesInDuplicateChecker As Boolean)
            Me.AutoGenerateInvoicesAsync(PassKey, ds, LicenseKey, DatabaseName, EmailtoNotify, UserName, ConnectionString, BatchNumber, InvoiceDate, AnchorMonth, ApplyYear, memo, IncludeManualInvoicesInDuplicateChecker, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Date and Integer arguments become boxed copies once placed in the Object array, so
        ''' changing the caller's variables after this call does not affect the request. The DataSet
        ''' goes in by reference.
        ''' </summary>
        Public Overloads Sub AutoGenerateInvoicesAsync(ByVal PassKey As String, ByVal ds As System.Data.DataSet, ByVal LicenseKey As String, ByVal DatabaseName As String, ByVal EmailtoNotify As String, ByVal UserName As String, ByVal ConnectionString As String, ByVal BatchNumber As String, ByVal InvoiceDate As Date, ByVal AnchorMonth As Integer, ByVal ApplyYear As Integer, ByVal memo As String, ByVal IncludeManualInvoicesInDuplicateChecker As Boolean, ByVal userState As Object)
            If (Me.AutoGenerateInvoicesOperationCompleted Is Nothing) Then
                Me.AutoGenerateInvoicesOperationCompleted = AddressOf Me.OnAutoGenerateInvoicesOperationCompleted
            End If
            Me.InvokeAsync("AutoGenerateInvoices", New Object() {PassKey, ds, LicenseKey, DatabaseName, EmailtoNotify, UserName, ConnectionString, BatchNumber, InvoiceDate, AnchorMonth, ApplyYear, memo, IncludeManualInvoicesInDuplicateChecker}, Me.AutoGenerateInvoicesOperationCompleted, userState)
        End Sub
        
        Private Sub OnAutoGenerateInvoicesOperationCompleted(ByVal arg As Object)
            If (Not (Me.AutoGenerateInvoicesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AutoGenerateInvoicesCompleted(Me, New AutoGenerateInvoicesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Seven values, the same as the first seven of AutoGenerateInvoices' list, without the
        ''' batch, date, month, year, memo and duplicate flag.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://internalservice.example/AutoGenerateEventInvoices", RequestNamespace:="http://internalservice.example/", ResponseNamespace:="http://internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AutoGenerateEventInvoices(ByVal PassKey As String, ByVal ds As System.Data.DataSet, ByVal LicenseKey As String, ByVal DatabaseName As String, ByVal EmailtoNotify As String, ByVal UserName As String, ByVal ConnectionString As String) As String
            Dim results() As Object = Me.Invoke("AutoGenerateEventInvoices", New Object() {PassKey, ds, LicenseKey, DatabaseName, EmailtoNotify, UserName, ConnectionString})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginAutoGenerateEventInvoices(ByVal PassKey As String, ByVal ds As System.Data.DataSet, ByVal LicenseKey As String, ByVal DatabaseName As String, ByVal EmailtoNotify As String, ByVal UserName As String, ByVal ConnectionString As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AutoGenerateEventInvoices", New Object() {PassKey, ds, LicenseKey, DatabaseName, EmailtoNotify, UserName, ConnectionString}, callback, asyncState)
        End Function
        
        Public Function EndAutoGenerateEventInvoices(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub AutoGenerateEventInvoicesAsync(ByVal PassKey As String, ByVal ds As System.Data.DataSet, ByVal LicenseKey As String, ByVal DatabaseName As String, ByVal EmailtoNotify As String, ByVal UserName As String, ByVal ConnectionString As String)
            Me.AutoGenerateEventInvoicesAsync(PassKey, ds, LicenseKey, DatabaseName, EmailtoNotify, UserName, ConnectionString, Nothing)
        End Sub
        
        Public Overloads Sub AutoGenerateEventInvoicesAsync(ByVal PassKey As String, ByVal ds As System.Data.DataSet, ByVal LicenseKey As String, ByVal DatabaseName As String, ByVal EmailtoNotify As String, ByVal UserName As String, ByVal ConnectionString As String, ByVal userState As Object)
            If (Me.AutoGenerateEventInvoicesOperationCompleted Is Nothing) Then
                Me.AutoGenerateEventInvoicesOperationCompleted = AddressOf Me.OnAutoGenerateEventInvoicesOperationCompleted
            End If
            ' Same seven-slot array as the blocking form. AutoGenerateOneTimeInvoices below sends
            ' an identical list under a different operation name, so that name string is all that
            ' tells the two apart.
            Me.InvokeAsync("AutoGenerateEventInvoices", New Object() {PassKey, ds, LicenseKey, DatabaseName, EmailtoNotify, UserName, ConnectionString}, Me.AutoGenerateEventInvoicesOperationCompleted, userState)
        End Sub
        
        Private Sub OnAutoGenerateEventInvoicesOperationCompleted(ByVal arg As Object)
            If (Not (Me.AutoGenerateEventInvoicesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AutoGenerateEventInvoicesCompleted(Me, New AutoGenerateEventInvoicesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Identical in signature to AutoGenerateEventInvoices. Calling the wrong one of the two
        ''' would still compile and would send valid data to the other operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://internalservice.example/AutoGenerateOneTimeInvoices", RequestNamespace:="http://internalservice.example/", ResponseNamespace:="http://internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AutoGenerateOneTimeInvoices(ByVal PassKey As String, ByVal ds As System.Data.DataSet, ByVal LicenseKey As String, ByVal DatabaseName As String, ByVal EmailtoNotify As String, ByVal UserName As String, ByVal ConnectionString As String) As String
            Dim results() As Object = Me.Invoke("AutoGenerateOneTimeInvoices", New Object() {PassKey, ds, LicenseKey, DatabaseName, EmailtoNotify, UserName, ConnectionString})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginAutoGenerateOneTimeInvoices(ByVal PassKey As String, ByVal ds As System.Data.DataSet, ByVal LicenseKey As String, ByVal DatabaseName As String, ByVal EmailtoNotify As String, ByVal UserName As String, ByVal ConnectionString As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AutoGenerateOneTimeInvoices", New Object() {PassKey, ds, LicenseKey, DatabaseName, EmailtoNotify, UserName, ConnectionString}, callback, asyncState)
        End Function
        
        Public Function EndAutoGenerateOneTimeInvoices(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub AutoGenerateOneTimeInvoicesAsync(ByVal PassKey As String, ByVal ds As System.Data.DataSet, ByVal LicenseKey As String, ByVal DatabaseName As String, ByVal EmailtoNotify As String, ByVal UserName As String, ByVal ConnectionString As String)
            Me.AutoGenerateOneTimeInvoicesAsync(PassKey, ds, LicenseKey, DatabaseName, EmailtoNotify, UserName, ConnectionString, Nothing)
        End Sub
        
        Public Overloads Sub AutoGenerateOneTimeInvoicesAsync(ByVal PassKey As String, ByVal ds As System.Data.DataSet, ByVal LicenseKey As String, ByVal DatabaseName As String, ByVal EmailtoNotify As String, ByVal UserName As String, ByVal ConnectionString As String, ByVal userState As Object)
            If (Me.AutoGenerateOneTimeInvoicesOperationCompleted Is Nothing) Then
                Me.AutoGenerateOneTimeInvoicesOperationCompleted = AddressOf Me.OnAutoGenerateOneTimeInvoicesOperationCompleted
            End If
            Me.InvokeAsync("AutoGenerateOneTimeInvoices", New Object() {PassKey, ds, LicenseKey, DatabaseName, EmailtoNotify, UserName, ConnectionString}, Me.AutoGenerateOneTimeInvoicesOperationCompleted, userState)
        End Sub
        
        Private Sub OnAutoGenerateOneTimeInvoicesOperationCompleted(ByVal arg As Object)
            If (Not (Me.AutoGenerateOneTimeInvoicesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AutoGenerateOneTimeInvoicesCompleted(Me, New AutoGenerateOneTimeInvoicesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a date range and no PassKey. The two Date values are sent as StartDate, then
        ''' EndDate, and nothing here checks that the start comes before the end, so a reversed
        ''' range reaches the service as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://internalservice.example/GetWCIISLogData", RequestNamespace:="http://internalservice.example/", ResponseNamespace:="http://internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWCIISLogData(ByVal StartDate As Date, ByVal EndDate As Date) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GetWCIISLogData", New Object() {StartDate, EndDate})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetWCIISLogData(ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetWCIISLogData", New Object() {StartDate, EndDate}, callback, asyncState)
        End Function
        
        Public Function EndGetWCIISLogData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetWCIISLogDataAsync(ByVal StartDate As Date, ByVal EndDate As Date)
            Me.GetWCIISLogDataAsync(StartDate, EndDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Both dates are boxed when placed in the array, so the request uses the values they had
        ''' at this call.
        ''' </summary>
        Public Overloads Sub GetWCIISLogDataAsync(ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            If (Me.GetWCIISLogDataOperationCompleted Is Nothing) Then
                Me.GetWCIISLogDataOperationCompleted = AddressOf Me.OnGetWCIISLogDataOperationCompleted
            End If
            Me.InvokeAsync("GetWCIISLogData", New Object() {StartDate, EndDate}, Me.GetWCIISLogDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetWCIISLogDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetWCIISLogDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetWCIISLogDataCompleted(Me, New GetWCIISLogDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns dsZipCodes rather than a plain DataSet, so the reply is read into the shape of
        ''' the type declared in the signature.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://internalservice.example/GetZipCodeData", RequestNamespace:="http://internalservice.example/", ResponseNamespace:="http://internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetZipCodeData(ByVal PassKey As String, ByVal ZipCode As String) As dsZipCodes
            Dim results() As Object = Me.Invoke("GetZipCodeData", New Object() {PassKey, ZipCode})
            ' CType only narrows the Object reference to dsZipCodes. A Nothing reply passes
            ' through as Nothing.
            Return CType(results(0),dsZipCodes)
        End Function
        
        Public Function BeginGetZipCodeData(ByVal PassKey As String, ByVal ZipCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetZipCodeData", New Object() {PassKey, ZipCode}, callback, asyncState)
        End Function
        
        Public Function EndGetZipCodeData(ByVal asyncResult As System.IAsyncResult) As dsZipCodes
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),dsZipCodes)
        End Function
        
        Public Overloads Sub GetZipCodeDataAsync(ByVal PassKey As String, ByVal ZipCode As String)
            Me.GetZipCodeDataAsync(PassKey, ZipCode, Nothing)
        End Sub
        
        Public Overloads Sub GetZipCodeDataAsync(ByVal PassKey As String, ByVal ZipCode As String, ByVal userState As Object)
            If (Me.GetZipCodeDataOperationCompleted Is Nothing) Then
                Me.GetZipCodeDataOperationCompleted = AddressOf Me.OnGetZipCodeDataOperationCompleted
            End If
            Me.InvokeAsync("GetZipCodeData", New Object() {PassKey, ZipCode}, Me.GetZipCodeDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetZipCodeDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetZipCodeDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetZipCodeDataCompleted(Me, New GetZipCodeDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Eight values mixing search text, a count, two flags and two exclusion values.
        ''' IgnoreBannerIDsCommaSeperatedList is a single string, not an array, so the caller must
        ''' join any list into that string before the call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://internalservice.example/GetBannerAds", RequestNamespace:="http://internalservice.example/", ResponseNamespace:="http://internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBannerAds(ByVal PassKey As String, ByVal Keyword As String, ByVal MaxBanners As Integer, ByVal ExactKeywordSearch As Boolean, ByVal ExcludeBannerNames As String, ByVal IgnoreWebContentImageCache As Boolean, ByVal IgnoreBannerIDsCommaSeperatedList As String, ByVal EntityID As Integer) As System.Data.DataSet
            ' MaxBanners and EntityID are Integers, and ExactKeywordSearch and
            ' IgnoreWebContentImageCache are Booleans. Because these pairs share types, their
            ' order in this array must match the signature slot for slot.
            Dim results() As Object = Me.Invoke("GetBannerAds", New Object() {PassKey, Keyword, MaxBanners, ExactKeywordSearch, ExcludeBannerNames, IgnoreWebContentImageCache, IgnoreBannerIDsCommaSeperatedList, EntityID})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetBannerAds(ByVal PassKey As String, ByVal Keyword As String, ByVal MaxBanners As Integer, ByVal ExactKeywordSearch As Boolean, ByVal ExcludeBannerNames As String, ByVal IgnoreWebContentImageCache As Boolean, ByVal IgnoreBannerIDsCommaSeperatedList As String, ByVal EntityID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetBannerAds", New Object() {PassKey, Keyword, MaxBanners, ExactKeywordSearch, ExcludeBannerNames, IgnoreWebContentImageCache, IgnoreBannerIDsCommaSeperatedList, EntityID}, callback, asyncState)
        End Function
        
        Public Function EndGetBannerAds(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetBannerAdsAsync(ByVal PassKey As String, ByVal Keyword As String, ByVal MaxBanners As Integer, ByVal ExactKeywordSearch As Boolean, ByVal ExcludeBannerNames As String, ByVal IgnoreWebContentImageCache As Boolean, ByVal IgnoreBannerIDsCommaSeperatedList As String, ByVal EntityID As Integer)
            Me.GetBannerAdsAsync(PassKey, Keyword, MaxBanners, ExactKeywordSearch, ExcludeBannerNames, IgnoreWebContentImageCache, IgnoreBannerIDsCommaSeperatedList, EntityID, Nothing)
        End Sub
        
        Public Overloads Sub GetBannerAdsAsync(ByVal PassKey As String, ByVal Keyword As String, ByVal MaxBanners As Integer, ByVal ExactKeywordSearch As Boolean, ByVal ExcludeBannerNames As String, ByVal IgnoreWebContentImageCache As Boolean, ByVal IgnoreBannerIDsCommaSeperatedList As String, ByVal EntityID As Integer, ByVal userState As Object)
            If (Me.GetBannerAdsOperationCompleted Is Nothing) Then
                Me.GetBannerAdsOperationCompleted = AddressOf Me.OnGetBannerAdsOperationCompleted
            End If
            Me.InvokeAsync("GetBannerAds", New Object() {PassKey, Keyword, MaxBanners, ExactKeywordSearch, ExcludeBannerNames, IgnoreWebContentImageCache, IgnoreBannerIDsCommaSeperatedList, EntityID}, Me.GetBannerAdsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBannerAdsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBannerAdsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBannerAdsCompleted(Me, New GetBannerAdsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Another PassKey-only DataSet query, built the same way as GetStandardReports.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://internalservice.example/GetStandardCategories", RequestNamespace:="http://internalservice.example/", ResponseNamespace:="http://internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStandardCategories(ByVal PassKey As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GetStandardCategories", New Object() {PassKey})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetStandardCategories(ByVal PassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStandardCategories", New Object() {PassKey}, callback, asyncState)
        End Function
        
        Public Function EndGetStandardCategories(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetStandardCategoriesAsync(ByVal PassKey As String)
            Me.GetStandardCategoriesAsync(PassKey, Nothing)
        End Sub
        
        Public Overloads Sub GetStandardCategoriesAsync(ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetStandardCategoriesOperationCompleted Is Nothing) Then
                Me.GetStandardCategoriesOperationCompleted = AddressOf Me.OnGetStandardCategoriesOperationCompleted
            End If
            Me.InvokeAsync("GetStandardCategories", New Object() {PassKey}, Me.GetStandardCategoriesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStandardCategoriesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStandardCategoriesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStandardCategoriesCompleted(Me, New GetStandardCategoriesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a Double. The ...InGigs operations below return Long instead, so their results
        ''' carry no fractional part.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://internalservice.example/GetWebSiteFolderSize", RequestNamespace:="http://internalservice.example/", ResponseNamespace:="http://internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWebSiteFolderSize(ByVal PassKey As String) As Double
            Dim results() As Object = Me.Invoke("GetWebSiteFolderSize", New Object() {PassKey})
            ' CType converts the boxed Double in results(0). If the call throws, no value is
            ' produced, so a failure never shows up as a default of 0.
            Return CType(results(0),Double)
        End Function
        
        Public Function BeginGetWebSiteFolderSize(ByVal PassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetWebSiteFolderSize", New Object() {PassKey}, callback, asyncState)
        End Function
        
        Public Function EndGetWebSiteFolderSize(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        Public Overloads Sub GetWebSiteFolderSizeAsync(ByVal PassKey As String)
            Me.GetWebSiteFolderSizeAsync(PassKey, Nothing)
        End Sub
        
        Public Overloads Sub GetWebSiteFolderSizeAsync(ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetWebSiteFolderSizeOperationCompleted Is Nothing) Then
                Me.GetWebSiteFolderSizeOperationCompleted = AddressOf Me.OnGetWebSiteFolderSizeOperationCompleted
            End If
            Me.InvokeAsync("GetWebSiteFolderSize", New Object() {PassKey}, Me.GetWebSiteFolderSizeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetWebSiteFolderSizeOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetWebSiteFolderSizeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetWebSiteFolderSizeCompleted(Me, New GetWebSiteFolderSizeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a Long, so the value arrives as a whole number with no fractional part.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://internalservice.example/GetWebSiteFolderSizeWithoutLogFilesInGigs", RequestNamespace:="http://internalservice.example/", ResponseNamespace:="http://internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWebSiteFolderSizeWithoutLogFilesInGigs(ByVal PassKey As String) As Long
            Dim results() As Object = Me.Invoke("GetWebSiteFolderSizeWithoutLogFilesInGigs", New Object() {PassKey})
            Return CType(results(0),Long)
        End Function
        
        Public Function BeginGetWebSiteFolderSizeWithoutLogFilesInGigs(ByVal PassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetWebSiteFolderSizeWithoutLogFilesInGigs", New Object() {PassKey}, callback, asyncState)
        End Function
        
        Public Function EndGetWebSiteFolderSizeWithoutLogFilesInGigs(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        Public Overloads Sub GetWebSiteFolderSizeWithoutLogFilesInGigsAsync(ByVal PassKey As String)
            Me.GetWebSiteFolderSizeWithoutLogFilesInGigsAsync(PassKey, Nothing)
        End Sub
        
        Public Overloads Sub GetWebSiteFolderSizeWithoutLogFilesInGigsAsync(ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetWebSiteFolderSizeWithoutLogFilesInGigsOperationCompleted Is Nothing) Then
                Me.GetWebSiteFolderSizeWithoutLogFilesInGigsOperationCompleted = AddressOf Me.OnGetWebSiteFolderSizeWithoutLogFilesInGigsOperationCompleted
            End If
            Me.InvokeAsync("GetWebSiteFolderSizeWithoutLogFilesInGigs", New Object() {PassKey}, Me.GetWebSiteFolderSizeWithoutLogFilesInGigsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetWebSiteFolderSizeWithoutLogFilesInGigsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetWebSiteFolderSizeWithoutLogFilesInGigsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetWebSiteFolderSizeWithoutLogFilesInGigsCompleted(Me, New GetWebSiteFolderSizeWithoutLogFilesInGigsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The spelling Website, with a lowercase s, differs from the operations above. It is the
        ''' exact name used in every string for this operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://internalservice.example/GetWebsiteLogFileFolderSizeInGigs", RequestNamespace:="http://internalservice.example/", ResponseNamespace:="http://internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWebsiteLogFileFolderSizeInGigs(ByVal PassKey As String) As Long
            Dim results() As Object = Me.Invoke("GetWebsiteLogFileFolderSizeInGigs", New Object() {PassKey})
            Return CType(results(0),Long)
        End Function
        
        Public Function BeginGetWebsiteLogFileFolderSizeInGigs(ByVal PassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetWebsiteLogFileFolderSizeInGigs", New Object() {PassKey}, callback, asyncState)
        End Function
        
        Public Function EndGetWebsiteLogFileFolderSizeInGigs(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        Public Overloads Sub GetWebsiteLogFileFolderSizeInGigsAsync(ByVal PassKey As String)
            Me.GetWebsiteLogFileFolderSizeInGigsAsync(PassKey, Nothing)
        End Sub
        
        Public Overloads Sub GetWebsiteLogFileFolderSizeInGigsAsync(ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetWebsiteLogFileFolderSizeInGigsOperationCompleted Is Nothing) Then
                Me.GetWebsiteLogFileFolderSizeInGigsOperationCompleted = AddressOf Me.OnGetWebsiteLogFileFolderSizeInGigsOperationCompleted
            End If
            Me.InvokeAsync("GetWebsiteLogFileFolderSizeInGigs", New Object() {PassKey}, Me.GetWebsiteLogFileFolderSizeInGigsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetWebsiteLogFileFolderSizeInGigsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetWebsiteLogFileFolderSizeInGigsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetWebsiteLogFileFolderSizeInGigsCompleted(Me, New GetWebsiteLogFileFolderSizeInGigsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A Double result like GetWebSiteFolderSize. Unlike the two ...InGigs operations, the name
        ''' states no unit.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://internalservice.example/GetLogFileFolderSize", RequestNamespace:="http://internalservice.example/", ResponseNamespace:="http://internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLogFileFolderSize(ByVal PassKey As String) As Double
            Dim results() As Object = Me.Invoke("GetLogFileFolderSize", New Object() {PassKey})
            Return CType(results(0),Double)
        End Function
        
        Public Function BeginGetLogFileFolderSize(ByVal PassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetLogFileFolderSize", New Object() {PassKey}, callback, asyncState)
        End Function
        
        Public Function EndGetLogFileFolderSize(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        Public Overloads Sub GetLogFileFolderSizeAsync(ByVal PassKey As String)
            Me.GetLogFileFolderSizeAsync(PassKey, Nothing)
        End Sub
        
        Public Overloads Sub GetLogFileFolderSizeAsync(ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetLogFileFolderSizeOperationCompleted Is Nothing) Then
                Me.GetLogFileFolderSizeOperationCompleted = AddressOf Me.OnGetLogFileFolderSizeOperationCompleted
            End If
            Me.InvokeAsync("GetLogFileFolderSize", New Object() {PassKey}, Me.GetLogFileFolderSizeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLogFileFolderSizeOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLogFileFolderSizeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLogFileFolderSizeCompleted(Me, New GetLogFileFolderSizeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' IncludeProfileNames is the only option. It is boxed into the array next to PassKey and
        ''' sent as a Boolean element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://internalservice.example/GetCommonAndCustomVirtualURLS", RequestNamespace:="http://internalservice.example/", ResponseNamespace:="http://internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCommonAndCustomVirtualURLS(ByVal PassKey As String, ByVal IncludeProfileNames As Boolean) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GetCommonAndCustomVirtualURLS", New Object() {PassKey, IncludeProfileNames})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetCommonAndCustomVirtualURLS(ByVal PassKey As String, ByVal IncludeProfileNames As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCommonAndCustomVirtualURLS", New Object() {PassKey, IncludeProfileNames}, callback, asyncState)
        End Function
        
        Public Function EndGetCommonAndCustomVirtualURLS(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetCommonAndCustomVirtualURLSAsync(ByVal PassKey As String, ByVal IncludeProfileNames As Boolean)
            Me.GetCommonAndCustomVirtualURLSAsync(PassKey, IncludeProfileNames, Nothing)
        End Sub
        
        ''' <summary>
        ''' Both values are copied into a new array on each call, so concurrent Async requests with
        ''' different flags never share argument storage.
        ''' </summary>
        Public Overloads Sub GetCommonAndCustomVirtualURLSAsync(ByVal PassKey As String, ByVal IncludeProfileNames As Boolean, ByVal userState As Object)
            If (Me.GetCommonAndCustomVirtualURLSOperationCompleted Is Nothing) Then
                Me.GetCommonAndCustomVirtualURLSOperationCompleted = AddressOf Me.OnGetCommonAndCustomVirtualURLSOperationCompleted
            End If
            Me.InvokeAsync("GetCommonAndCustomVirtualURLS", New Object() {PassKey, IncludeProfileNames}, Me.GetCommonAndCustomVirtualURLSOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCommonAndCustomVirtualURLSOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCommonAndCustomVirtualURLSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCommonAndCustomVirtualURLSCompleted(Me, New GetCommonAndCustomVirtualURLSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a String array. CType only narrows the Object reference to String() without
        ''' copying it, and a Nothing reply stays Nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://internalservice.example/GetRestrictedURLCharacters", RequestNamespace:="http://internalservice.example/", ResponseNamespace:="http://internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRestrictedURLCharacters(ByVal PassKey As String) As String()
            Dim results() As Object = Me.Invoke("GetRestrictedURLCharacters", New Object() {PassKey})
            Return CType(results(0),String())
        End Function
        
        Public Function BeginGetRestrictedURLCharacters(ByVal PassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetRestrictedURLCharacters", New Object() {PassKey}, callback, asyncState)
        End Function
        
        Public Function EndGetRestrictedURLCharacters(ByVal asyncResult As System.IAsyncResult) As String()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetRestrictedURLCharactersAsync(ByVal PassKey As String)
            Me.GetRestrictedURLCharactersAsync(PassKey, Nothing)
        End Sub
        
        Public Overloads Sub GetRestrictedURLCharactersAsync(ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetRestrictedURLCharactersOperationCompleted Is Nothing) Then
                Me.GetRestrictedURLCharactersOperationCompleted = AddressOf Me.OnGetRestrictedURLCharactersOperationCompleted
            End If
            Me.InvokeAsync("GetRestrictedURLCharacters", New Object() {PassKey}, Me.GetRestrictedURLCharactersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRestrictedURLCharactersOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRestrictedURLCharactersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRestrictedURLCharactersCompleted(Me, New GetRestrictedURLCharactersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns the replacement as a String, not a Char. A value of more than one character, or
        ''' an empty one, is not rejected on this side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://internalservice.example/GetCharacterToReplaceSpacesWithInURLPath", RequestNamespace:="http://internalservice.example/", ResponseNamespace:="http://internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCharacterToReplaceSpacesWithInURLPath(ByVal PassKey As String) As String
            Dim results() As Object = Me.Invoke("GetCharacterToReplaceSpacesWithInURLPath", New Object() {PassKey})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetCharacterToReplaceSpacesWithInURLPath(ByVal PassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCharacterToReplaceSpacesWithInURLPath", New Object() {PassKey}, callback, asyncState)
        End Function
        
        Public Function EndGetCharacterToReplaceSpacesWithInURLPath(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetCharacterToReplaceSpacesWithInURLPathAsync(ByVal PassKey As String)
            Me.GetCharacterToReplaceSpacesWithInURLPathAsync(PassKey, Nothing)
        End Sub
        
        Public Overloads Sub GetCharacterToReplaceSpacesWithInURLPathAsync(ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetCharacterToReplaceSpacesWithInURLPathOperationCompleted Is Nothing) Then
                Me.GetCharacterToReplaceSpacesWithInURLPathOperationCompleted = AddressOf Me.OnGetCharacterToReplaceSpacesWithInURLPathOperationCompleted
            End If
            Me.InvokeAsync("GetCharacterToReplaceSpacesWithInURLPath", New Object() {PassKey}, Me.GetCharacterToReplaceSpacesWithInURLPathOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCharacterToReplaceSpacesWithInURLPathOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCharacterToReplaceSpacesWithInURLPathCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCharacterToReplaceSpacesWithInURLPathCompleted(Me, New GetCharacterToReplaceSpacesWithInURLPathCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends URLString to the service and returns the converted text. The conversion happens
        ''' remotely, so each call costs a round trip, even for short strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://internalservice.example/GetURLSafeStringWithSpaceCharacterReplacement", RequestNamespace:="http://internalservice.example/", ResponseNamespace:="http://internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetURLSafeStringWithSpaceCharacterReplacement(ByVal PassKey As String, ByVal URLString As String) As String
            Dim results() As Object = Me.Invoke("GetURLSafeStringWithSpaceCharacterReplacement", New Object() {PassKey, URLString})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetURLSafeStringWithSpaceCharacterReplacement(ByVal PassKey As String, ByVal URLString As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetURLSafeStringWithSpaceCharacterReplacement", New Object() {PassKey, URLString}, callback, asyncState)
        End Function
        
        Public Function EndGetURLSafeStringWithSpaceCharacterReplacement(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetURLSafeStringWithSpaceCharacterReplacementAsync(ByVal PassKey As String, ByVal URLString As String)
            Me.GetURLSafeStringWithSpaceCharacterReplacementAsync(PassKey, URLString, Nothing)
        End Sub
        
        ''' <summary>
        ''' Each Async call gets its own array holding URLString, so several conversions can be in
        ''' progress at once. Give each one a distinct userState to cancel it separately.
        ''' </summary>
        Public Overloads Sub GetURLSafeStringWithSpaceCharacterReplacementAsync(ByVal PassKey As String, ByVal URLString As String, ByVal userState As Object)
            If (Me.GetURLSafeStringWithSpaceCharacterReplacementOperationCompleted Is Nothing) Then
                Me.GetURLSafeStringWithSpaceCharacterReplacementOperationCompleted = AddressOf Me.OnGetURLSafeStringWithSpaceCharacterReplacementOperationCompleted
            End If
            Me.InvokeAsync("GetURLSafeStringWithSpaceCharacterReplacement", New Object() {PassKey, URLString}, Me.GetURLSafeStringWithSpaceCharacterReplacementOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetURLSafeStringWithSpaceCharacterReplacementOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetURLSafeStringWithSpaceCharacterReplacementCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetURLSafeStringWithSpaceCharacterReplacementCompleted(Me, New GetURLSafeStringWithSpaceCharacterReplacementCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends an error report to the service. ErrorDate is a String rather than a Date, so its
        ''' format is whatever the caller produced, and the returned String is passed back unread.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://internalservice.example/RecordWCError", RequestNamespace:="http://internalservice.example/", ResponseNamespace:="http://internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecordWCError(ByVal PassKey As String, ByVal ErrorDate As String, ByVal UserName As String, ByVal DBName As String, ByVal StackTrace As String, ByVal ErrorMessage As String, ByVal FormName As String, ByVal InnerException As String) As String
            ' Eight values ending with InnerException. StackTrace, ErrorMessage, FormName and
            ' InnerException are all strings, so their order must match the signature exactly.
            Dim results() As Object = Me.Invoke("RecordWCError", New Object() {PassKey, ErrorDate, UserName, DBName, StackTrace, ErrorMessage, FormName, InnerException})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginRecordWCError(ByVal PassKey As String, ByVal ErrorDate As String, ByVal UserName As String, ByVal DBName As String, ByVal StackTrace As String, ByVal ErrorMessage As String, ByVal FormName As String, ByVal InnerException As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecordWCError", New Object() {PassKey, ErrorDate, UserName, DBName, StackTrace, ErrorMessage, FormName, InnerException}, callback, asyncState)
        End Function
        
        Public Function EndRecordWCError(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub RecordWCErrorAsync(ByVal PassKey As String, ByVal ErrorDate As String, ByVal UserName As String, ByVal DBName As String, ByVal StackTrace As String, ByVal ErrorMessage As String, ByVal FormName As String, ByVal InnerException As String)
            Me.RecordWCErrorAsync(PassKey, ErrorDate, UserName, DBName, StackTrace, ErrorMessage, FormName, InnerException, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lets an error be reported without waiting for the reply. With no RecordWCErrorCompleted
        ''' subscriber, a failure of the report itself goes unseen.
        ''' </summary>
        Public Overloads Sub RecordWCErrorAsync(ByVal PassKey As String, ByVal ErrorDate As String, ByVal UserName As String, ByVal DBName As String, ByVal StackTrace As String, ByVal ErrorMessage As String, ByVal FormName As String, ByVal InnerException As String, ByVal userState As Object)
            If (Me.RecordWCErrorOperationCompleted Is Nothing) Then
                Me.RecordWCErrorOperationCompleted = AddressOf Me.OnRecordWCErrorOperationCompleted
            End If
            Me.InvokeAsync("RecordWCError", New Object() {PassKey, ErrorDate, UserName, DBName, StackTrace, ErrorMessage, FormName, InnerException}, Me.RecordWCErrorOperationCompleted, userState)
        End Sub
        
        Private Sub OnRecordWCErrorOperationCompleted(ByVal arg As Object)
            If (Not (Me.RecordWCErrorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RecordWCErrorCompleted(Me, New RecordWCErrorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending Async call registered with this userState, and the matching
        ''' Completed event then reports Cancelled as True. It applies to calls started by the
        ''' ...Async methods, which are the ones that hand a userState to InvokeAsync.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or String.Empty counts as not local, so the constructor and the setter can
            ' pass an unset address without reaching New Uri.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri needs an absolute address and throws UriFormatException otherwise. The
            ' exception is not caught here, so it passes out to whichever caller asked.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both tests must pass, so ports below 1024 are excluded even on localhost.
            ' String.Compare with OrdinalIgnoreCase treats LOCALHOST and localhost as equal.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
