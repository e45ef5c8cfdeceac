' Client proxy for a SOAP web service. Each public method packs its arguments into an Object array
' in declaration order and hands it, with the operation name, to the inherited Invoke or
' InvokeAsync; the typed result is read from the first element of the reply. Every operation
' except GetInstallerFileVersion has three parts: a blocking call, a pair of XxxAsync overloads
' that differ only by a userState token, and a private completion handler that turns the base
' class's InvokeCompletedEventArgs into a public XxxCompleted event. The only per-operation state
' is one lazily created SendOrPostCallback field for each asynchronous operation. The constructor
' reads the endpoint from application settings, and the shadowed Url and UseDefaultCredentials
' properties share a flag that decides whether leaving a localhost endpoint also switches default
' credentials off.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ws_WCInternalService

    ''' <summary>
    ''' The binding name and namespace here, together with the SOAPAction strings on each method,
    ''' must agree with what the service publishes; nothing checks them at compile time.
    ''' DebuggerStepThrough makes the debugger step over these members, so a breakpoint has to be
    ''' placed inside one of them explicitly to stop there while tracing a call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WCInternalServiceSoap", [Namespace]:="http://www.internalservice.example/")>  _
    Public Class WCInternalService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Completion callback for the asynchronous form of GetLatestSyvaTixFileVersion. It stays
        ''' Nothing until the first XxxAsync call creates it, and that one delegate is then reused
        ''' by every later call on this proxy instance. Each field below follows the same pattern,
        ''' one per asynchronous operation.
        ''' </summary>
        Private GetLatestSyvaTixFileVersionOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Holds the delegate that routes finished GetBelbeNixDownloadZipURL requests to
        ''' OnGetBelbeNixDownloadZipURLOperationCompleted; it is never cleared once set.
        ''' </summary>
        Private GetBelbeNixDownloadZipURLOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' GetInstallerFileVersion, which sits between this operation and the one above, has no
        ''' asynchronous form, so it has no field here and no matching event.
        ''' </summary>
        Private GetFileVersionOperationCompleted As System.Threading.SendOrPostCallback

        Private GetAllDependencyFileVersionsOperationCompleted As System.Threading.SendOrPostCallback

        Private GetLatestSyvaTixWPFFileVersionOperationCompleted As System.Threading.SendOrPostCallback

        Private GetLatestSyvaTixWPFFileVersion_SpecifyVersionOperationCompleted As System.Threading.SendOrPostCallback

        Private GetSelvaTixDownloadZipURLOperationCompleted As System.Threading.SendOrPostCallback

        Private GetSelvaTixDownloadZipURL_SpecifyVersionOperationCompleted As System.Threading.SendOrPostCallback

        Private CheckForWPFSyvaTixOperationCompleted As System.Threading.SendOrPostCallback

        Private CheckSyvaTixVersionAccessOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Serves the asynchronous GetWCSettings, the first of the operations whose argument list
        ''' starts with LicenseKey rather than PassKey.
        ''' </summary>
        Private GetWCSettingsOperationCompleted As System.Threading.SendOrPostCallback

        Private GetWCSettingsEncryptedOperationCompleted As System.Threading.SendOrPostCallback

        Private GetWCSettingsValueOperationCompleted As System.Threading.SendOrPostCallback

        Private GetConnectionStringOperationCompleted As System.Threading.SendOrPostCallback

        Private GetBandWidthTestURLOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Serves SendMailAsync. It is created inside the twelve-argument overload, so calling only
        ''' the shorter overload still creates it, because that overload forwards to the longer one.
        ''' </summary>
        Private SendMailOperationCompleted As System.Threading.SendOrPostCallback

        Private SendMailBasicOperationCompleted As System.Threading.SendOrPostCallback

        Private GetStandardReportsOperationCompleted As System.Threading.SendOrPostCallback

        Private GetCustomReportsOperationCompleted As System.Threading.SendOrPostCallback

        Private AutoGenerateInvoicesOperationCompleted As System.Threading.SendOrPostCallback

        Private AutoGenerateEventInvoicesOperationCompleted As System.Threading.SendOrPostCallback

        Private AutoGenerateOneTimeInvoicesOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' RunARBProcess returns nothing, so the handler reached through this field raises its
        ''' event with a plain AsyncCompletedEventArgs instead of a type that carries a result.
        ''' </summary>
        Private RunARBProcessOperationCompleted As System.Threading.SendOrPostCallback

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

        Private RecordUserDataOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Like the RunARBProcess field, this one serves a void operation, and its completion
        ''' carries only the error, the cancellation flag and the user state.
        ''' </summary>
        Private Twitter_RecordTweetOperationCompleted As System.Threading.SendOrPostCallback

        Private DataQuery_GetViewNamesXMLOperationCompleted As System.Threading.SendOrPostCallback

        Private GetUpdateDateAndOverrideDataSetOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Records whether a caller has chosen UseDefaultCredentials through the shadowed property.
        ''' While it is False the proxy still owns that setting and may switch it off when Url moves
        ''' from a localhost endpoint to another host. Once it is True, Url changes never touch
        ''' credentials again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        ''' <summary>
        ''' Builds a proxy aimed at the configured endpoint. The order of steps matters: Url is
        ''' assigned first, so the localhost test sees the final address. The flag is written after
        ''' UseDefaultCredentials because that property's setter forces the flag to True.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Goes through the shadowed Url setter. The endpoint comes from application settings,
            ' so a deployment changes servers by editing configuration rather than code. A setting
            ' that is not an absolute URI makes IsLocalFileSystemWebService throw on the next
            ' line.
            Me.Url = My.MySettings.Default.BelreNo_ws_WCInternalService_WCInternalService
            ' Example: a localhost address on port 8080 passes, because 8080 is at least 1024, and
            ' default credentials are turned on. The same host on the implicit port 80 fails, and
            ' credentials stay as the base class holds them.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Routed through the shadowed setter, which also sets
                ' useDefaultCredentialsSetExplicitly to True, so the following line has to undo
                ' that.
                Me.UseDefaultCredentials = true
                ' Marks the credential choice as the proxy's own, which is what lets a later Url
                ' change away from localhost revert it. If this line were swapped with the one
                ' above, the flag would stay True and the revert would never happen.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the proxy makes no credential choice. Setting the flag
                ' to True here freezes UseDefaultCredentials at its current value, so later Url
                ' changes never alter it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' Shadows the base Url so that changing the endpoint can also undo the default-credential
        ''' setting the constructor made for a localhost address. Reads pass straight through to the
        ''' base value.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current address is localhost on a port of at
                ' least 1024, the proxy rather than a caller chose the credentials, and the new
                ' address is not such a localhost address. Example: moving from localhost port
                ' 8080 to a remote host clears the credentials, while moving from localhost 8080
                ' to localhost 9090 keeps them. AndAlso stops at the first False, so value is only
                ' parsed as a URI when the first two tests pass.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly instead of Me.UseDefaultCredentials, so
                    ' the explicit-choice flag stays False. Moving back to a local address later
                    ' does not turn credentials on again; in this code only the constructor does
                    ' that.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Assigned after the credential check because the check compares the old address,
                ' still held in MyBase.Url, with the incoming value.
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Shadows the base property only to record that the caller made an explicit choice; the
        ''' value itself is stored by the base class.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' From here on the Url setter leaves credentials alone, even when the value
                ' written equals the one already set.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' Each XxxCompleted event is raised by the matching private OnXxxOperationCompleted
        ''' handler. Only handlers subscribed when the response arrives are called; a call that
        ''' completes with no subscriber is dropped, including any error it carried.
        ''' </summary>
        Public Event GetLatestSyvaTixFileVersionCompleted As GetLatestSyvaTixFileVersionCompletedEventHandler

        Public Event GetBelbeNixDownloadZipURLCompleted As GetBelbeNixDownloadZipURLCompletedEventHandler

        Public Event GetFileVersionCompleted As GetFileVersionCompletedEventHandler

        Public Event GetAllDependencyFileVersionsCompleted As GetAllDependencyFileVersionsCompletedEventHandler

        Public Event GetLatestSyvaTixWPFFileVersionCompleted As GetLatestSyvaTixWPFFileVersionCompletedEventHandler

        Public Event GetLatestSyvaTixWPFFileVersion_SpecifyVersionCompleted As GetLatestSyvaTixWPFFileVersion_SpecifyVersionCompletedEventHandler

        Public Event GetSelvaTixDownloadZipURLCompleted As GetSelvaTixDownloadZipURLCompletedEventHandler

        Public Event GetSelvaTixDownloadZipURL_SpecifyVersionCompleted As GetSelvaTixDownloadZipURL_SpecifyVersionCompletedEventHandler

        Public Event CheckForWPFSyvaTixCompleted As CheckForWPFSyvaTixCompletedEventHandler

        Public Event CheckSyvaTixVersionAccessCompleted As CheckSyvaTixVersionAccessCompletedEventHandler

        Public Event GetWCSettingsCompleted As GetWCSettingsCompletedEventHandler

        Public Event GetWCSettingsEncryptedCompleted As GetWCSettingsEncryptedCompletedEventHandler

        Public Event GetWCSettingsValueCompleted As GetWCSettingsValueCompletedEventHandler

        Public Event GetConnectionStringCompleted As GetConnectionStringCompletedEventHandler

        Public Event GetBandWidthTestURLCompleted As GetBandWidthTestURLCompletedEventHandler

        ''' <summary>
        ''' Raised once per SendMailAsync call. The Boolean result comes from the server and reaches
        ''' subscribers through SendMailCompletedEventArgs.
        ''' </summary>
        Public Event SendMailCompleted As SendMailCompletedEventHandler

        Public Event SendMailBasicCompleted As SendMailBasicCompletedEventHandler

        Public Event GetStandardReportsCompleted As GetStandardReportsCompletedEventHandler

        Public Event GetCustomReportsCompleted As GetCustomReportsCompletedEventHandler

        Public Event AutoGenerateInvoicesCompleted As AutoGenerateInvoicesCompletedEventHandler

        Public Event AutoGenerateEventInvoicesCompleted As AutoGenerateEventInvoicesCompletedEventHandler

        Public Event AutoGenerateOneTimeInvoicesCompleted As AutoGenerateOneTimeInvoicesCompletedEventHandler

        ''' <summary>
        ''' Declared with a dedicated handler type, but it is raised with a bare
        ''' AsyncCompletedEventArgs, because RunARBProcess has no result.
        ''' </summary>
        Public Event RunARBProcessCompleted As RunARBProcessCompletedEventHandler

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

        Public Event RecordUserDataCompleted As RecordUserDataCompletedEventHandler

        Public Event Twitter_RecordTweetCompleted As Twitter_RecordTweetCompletedEventHandler

        Public Event DataQuery_GetViewNamesXMLCompleted As DataQuery_GetViewNamesXMLCompletedEventHandler

        Public Event GetUpdateDateAndOverrideDataSetCompleted As GetUpdateDateAndOverrideDataSetCompletedEventHandler

        ''' <summary>
        ''' SOAPAction and namespaces for this operation. Literal use with the Wrapped parameter
        ''' style puts one element named after the operation in the request body, with one child per
        ''' argument named after the VB parameter. Renaming a parameter here therefore changes the
        ''' XML the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/GetLatestSyvaTixFileVersion", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLatestSyvaTixFileVersion(ByVal PassKey As String, ByVal BetaVersion As Boolean) As String
            ' Blocks until the reply arrives. The array order must follow the parameter list,
            ' PassKey first and then BetaVersion. A SOAP fault surfaces as a SoapException and a
            ' transport failure as a WebException, not as a return value.
            Dim results() As Object = Me.Invoke("GetLatestSyvaTixFileVersion", New Object() {PassKey, BetaVersion})
            ' results(0) holds the operation's single return value. The CType cast passes Nothing
            ' through when the reply carries no string.
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Convenience overload that supplies Nothing as userState, so a handler cannot tell calls
        ''' made through it apart by the UserState it receives.
        ''' </summary>
        Public Overloads Sub GetLatestSyvaTixFileVersionAsync(ByVal PassKey As String, ByVal BetaVersion As Boolean)
            Me.GetLatestSyvaTixFileVersionAsync(PassKey, BetaVersion, Nothing)
        End Sub

        ''' <summary>
        ''' Starts the request and returns at once; the result arrives later through
        ''' GetLatestSyvaTixFileVersionCompleted. userState is carried unchanged into the event args
        ''' and is the key CancelAsync uses to find this call.
        ''' </summary>
        Public Overloads Sub GetLatestSyvaTixFileVersionAsync(ByVal PassKey As String, ByVal BetaVersion As Boolean, ByVal userState As Object)
            ' The delegate is built only on the first call, so concurrent first calls may each
            ' assign one; either instance routes to the same handler.
            If (Me.GetLatestSyvaTixFileVersionOperationCompleted Is Nothing) Then
                Me.GetLatestSyvaTixFileVersionOperationCompleted = AddressOf Me.OnGetLatestSyvaTixFileVersionOperationCompleted
            End If
            ' The operation name string, not the method this line sits in, selects whose
            ' attributes and parameter names control serialization, so it must match the
            ' synchronous method's name exactly.
            Me.InvokeAsync("GetLatestSyvaTixFileVersion", New Object() {PassKey, BetaVersion}, Me.GetLatestSyvaTixFileVersionOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs when the base class finishes the request, with arg holding an
        ''' InvokeCompletedEventArgs. The base class delivers it through the asynchronous operation
        ''' captured at InvokeAsync time, so in a UI application it runs on the thread that started
        ''' the call.
        ''' </summary>
        Private Sub OnGetLatestSyvaTixFileVersionOperationCompleted(ByVal arg As Object)
            ' Tests the event's hidden backing field, the event name with Event appended, so no
            ' args object is built when nobody listens.
            If (Not (Me.GetLatestSyvaTixFileVersionCompletedEvent) Is Nothing) Then
                ' Results, Error, Cancelled and UserState all travel on into the typed args. A
                ' handler must check Error and Cancelled before it trusts the result.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' RaiseEvent calls the subscribers one after another on the current thread, and
                ' only then does this handler return.
                RaiseEvent GetLatestSyvaTixFileVersionCompleted(Me, New GetLatestSyvaTixFileVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This has the same request shape as GetLatestSyvaTixFileVersion. The returned
        ''' string is passed on without being checked as a URL.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/GetBelbeNixDownloadZipURL", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBelbeNixDownloadZipURL(ByVal PassKey As String, ByVal BetaVersion As Boolean) As String
            ' BetaVersion travels as a boolean element whose text is true or false. PassKey still
            ' comes first, as in every operation that takes it together with BetaVersion.
            Dim results() As Object = Me.Invoke("GetBelbeNixDownloadZipURL", New Object() {PassKey, BetaVersion})
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Passes Nothing as userState; otherwise identical to the three-argument overload below.
        ''' </summary>
        Public Overloads Sub GetBelbeNixDownloadZipURLAsync(ByVal PassKey As String, ByVal BetaVersion As Boolean)
            Me.GetBelbeNixDownloadZipURLAsync(PassKey, BetaVersion, Nothing)
        End Sub

        Public Overloads Sub GetBelbeNixDownloadZipURLAsync(ByVal PassKey As String, ByVal BetaVersion As Boolean, ByVal userState As Object)
            ' Created once and kept for the life of the proxy, as for every other operation.
            If (Me.GetBelbeNixDownloadZipURLOperationCompleted Is Nothing) Then
                Me.GetBelbeNixDownloadZipURLOperationCompleted = AddressOf Me.OnGetBelbeNixDownloadZipURLOperationCompleted
            End If
            ' Same argument array as the blocking call, so the server sees no difference between
            ' the two paths apart from timing.
            Me.InvokeAsync("GetBelbeNixDownloadZipURL", New Object() {PassKey, BetaVersion}, Me.GetBelbeNixDownloadZipURLOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Delivers the reply to GetBelbeNixDownloadZipURLCompleted subscribers, wrapped in the
        ''' typed args class together with the error and cancellation state.
        ''' </summary>
        Private Sub OnGetBelbeNixDownloadZipURLOperationCompleted(ByVal arg As Object)
            ' When no handler is attached the reply is discarded here, and so is any exception it
            ' carried, so a failed call goes unnoticed.
            If (Not (Me.GetBelbeNixDownloadZipURLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBelbeNixDownloadZipURLCompleted(Me, New GetBelbeNixDownloadZipURLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The version of the installer file the server offers (the launcher compares it with the
        ''' installed one).
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/GetInstallerFileVersion", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInstallerFileVersion(ByVal PassKey As String) As String
            ' Only a blocking form exists. No callback field, Async overloads or Completed event
            ' are declared for this operation, so a caller that must not block needs its own
            ' thread.
            Dim results() As Object = Me.Invoke("GetInstallerFileVersion", New Object() {PassKey})
            ' The reply is cast to String; a missing value gives Nothing rather than an empty
            ' string.
            Return CType(results(0),String)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/GetFileVersion", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFileVersion(ByVal PassKey As String, ByVal FileNameAndExtension As String) As String
            ' FileNameAndExtension is sent exactly as given. This proxy neither trims it nor
            ' checks that an extension is present.
            Dim results() As Object = Me.Invoke("GetFileVersion", New Object() {PassKey, FileNameAndExtension})
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Forwards with a Nothing userState, which leaves the completed event with no way to match
        ''' the reply to a particular request.
        ''' </summary>
        Public Overloads Sub GetFileVersionAsync(ByVal PassKey As String, ByVal FileNameAndExtension As String)
            Me.GetFileVersionAsync(PassKey, FileNameAndExtension, Nothing)
        End Sub

        ''' <summary>
        ''' Several GetFileVersionAsync calls can be outstanding at once if each passes its own
        ''' userState, which lets a handler tell the replies apart.
        ''' </summary>
        Public Overloads Sub GetFileVersionAsync(ByVal PassKey As String, ByVal FileNameAndExtension As String, ByVal userState As Object)
            If (Me.GetFileVersionOperationCompleted Is Nothing) Then
                Me.GetFileVersionOperationCompleted = AddressOf Me.OnGetFileVersionOperationCompleted
            End If
            Me.InvokeAsync("GetFileVersion", New Object() {PassKey, FileNameAndExtension}, Me.GetFileVersionOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs once for each completed GetFileVersionAsync request, whether it succeeded, failed
        ''' or was cancelled.
        ''' </summary>
        Private Sub OnGetFileVersionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFileVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFileVersionCompleted(Me, New GetFileVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/GetAllDependencyFileVersions", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllDependencyFileVersions(ByVal PassKey As String) As System.Data.DataSet
            ' Only PassKey is sent; the DataSet in the reply carries both its schema and its rows
            ' in the XML body.
            Dim results() As Object = Me.Invoke("GetAllDependencyFileVersions", New Object() {PassKey})
            ' The DataSet is rebuilt on this side from that XML, so changes made to the returned
            ' object stay local and are not seen by the server.
            Return CType(results(0),System.Data.DataSet)
        End Function

        Public Overloads Sub GetAllDependencyFileVersionsAsync(ByVal PassKey As String)
            Me.GetAllDependencyFileVersionsAsync(PassKey, Nothing)
        End Sub

        ''' <summary>
        ''' The userState overload is the one that wires the callback; the one-argument form reaches
        ''' this code by forwarding.
        ''' </summary>
        Public Overloads Sub GetAllDependencyFileVersionsAsync(ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetAllDependencyFileVersionsOperationCompleted Is Nothing) Then
                Me.GetAllDependencyFileVersionsOperationCompleted = AddressOf Me.OnGetAllDependencyFileVersionsOperationCompleted
            End If
            ' The single-element array must stay in step with the synchronous call's array.
            Me.InvokeAsync("GetAllDependencyFileVersions", New Object() {PassKey}, Me.GetAllDependencyFileVersionsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Delivers the rebuilt DataSet through the typed args for
        ''' GetAllDependencyFileVersionsCompleted.
        ''' </summary>
        Private Sub OnGetAllDependencyFileVersionsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllDependencyFileVersionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllDependencyFileVersionsCompleted(Me, New GetAllDependencyFileVersionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/GetLatestSyvaTixWPFFileVersion", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLatestSyvaTixWPFFileVersion(ByVal PassKey As String, ByVal BetaVersion As Boolean) As String
            ' Same two-argument request shape as GetLatestSyvaTixFileVersion, sent under its own
            ' SOAPAction, so the server tells the two operations apart by name only.
            Dim results() As Object = Me.Invoke("GetLatestSyvaTixWPFFileVersion", New Object() {PassKey, BetaVersion})
            ' Unlike CheckForWPFSyvaTix, which returns a Boolean, this returns the version text as
            ' a String.
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetLatestSyvaTixWPFFileVersionAsync(ByVal PassKey As String, ByVal BetaVersion As Boolean)
            Me.GetLatestSyvaTixWPFFileVersionAsync(PassKey, BetaVersion, Nothing)
        End Sub

        ''' <summary>
        ''' Asynchronous counterpart of the call above. The completion arrives through
        ''' GetLatestSyvaTixWPFFileVersionCompleted.
        ''' </summary>
        Public Overloads Sub GetLatestSyvaTixWPFFileVersionAsync(ByVal PassKey As String, ByVal BetaVersion As Boolean, ByVal userState As Object)
            If (Me.GetLatestSyvaTixWPFFileVersionOperationCompleted Is Nothing) Then
                Me.GetLatestSyvaTixWPFFileVersionOperationCompleted = AddressOf Me.OnGetLatestSyvaTixWPFFileVersionOperationCompleted
            End If
            Me.InvokeAsync("GetLatestSyvaTixWPFFileVersion", New Object() {PassKey, BetaVersion}, Me.GetLatestSyvaTixWPFFileVersionOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Handler for the WPF version query; it follows the same null-listener rule as every other
        ''' handler in the class.
        ''' </summary>
        Private Sub OnGetLatestSyvaTixWPFFileVersionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLatestSyvaTixWPFFileVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLatestSyvaTixWPFFileVersionCompleted(Me, New GetLatestSyvaTixWPFFileVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Version is sent in the XML form of SyvaTixWPFVersion. That form must match the
        ''' names the service expects for the same type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/GetLatestSyvaTixWPFFileVersion_SpecifyVersion", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLatestSyvaTixWPFFileVersion_SpecifyVersion(ByVal PassKey As String, ByVal Version As SyvaTixWPFVersion) As String
            ' Version is the second element of the request, after PassKey. It is serialized when
            ' Invoke runs and read no further afterwards, so the caller may change or reuse the
            ' object once the call returns.
            Dim results() As Object = Me.Invoke("GetLatestSyvaTixWPFFileVersion_SpecifyVersion", New Object() {PassKey, Version})
            ' The reply is a string version, not a SyvaTixWPFVersion object; the typed value only
            ' travels outward.
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetLatestSyvaTixWPFFileVersion_SpecifyVersionAsync(ByVal PassKey As String, ByVal Version As SyvaTixWPFVersion)
            Me.GetLatestSyvaTixWPFFileVersion_SpecifyVersionAsync(PassKey, Version, Nothing)
        End Sub

        ''' <summary>
        ''' For the asynchronous form the Version object is read when the request is written, so it
        ''' should not be changed until the call completes.
        ''' </summary>
        Public Overloads Sub GetLatestSyvaTixWPFFileVersion_SpecifyVersionAsync(ByVal PassKey As String, ByVal Version As SyvaTixWPFVersion, ByVal userState As Object)
            If (Me.GetLatestSyvaTixWPFFileVersion_SpecifyVersionOperationCompleted Is Nothing) Then
                Me.GetLatestSyvaTixWPFFileVersion_SpecifyVersionOperationCompleted = AddressOf Me.OnGetLatestSyvaTixWPFFileVersion_SpecifyVersionOperationCompleted
            End If
            Me.InvokeAsync("GetLatestSyvaTixWPFFileVersion_SpecifyVersion", New Object() {PassKey, Version}, Me.GetLatestSyvaTixWPFFileVersion_SpecifyVersionOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises GetLatestSyvaTixWPFFileVersion_SpecifyVersionCompleted, the counterpart of the
        ''' blocking call above.
        ''' </summary>
        Private Sub OnGetLatestSyvaTixWPFFileVersion_SpecifyVersionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLatestSyvaTixWPFFileVersion_SpecifyVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLatestSyvaTixWPFFileVersion_SpecifyVersionCompleted(Me, New GetLatestSyvaTixWPFFileVersion_SpecifyVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/GetSelvaTixDownloadZipURL", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSelvaTixDownloadZipURL(ByVal PassKey As String, ByVal BetaVersion As Boolean) As String
            ' PassKey and BetaVersion in that order, matching GetBelbeNixDownloadZipURL and the
            ' other download-URL query that takes a version object.
            Dim results() As Object = Me.Invoke("GetSelvaTixDownloadZipURL", New Object() {PassKey, BetaVersion})
            ' The URL string is returned exactly as the server sent it.
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetSelvaTixDownloadZipURLAsync(ByVal PassKey As String, ByVal BetaVersion As Boolean)
            Me.GetSelvaTixDownloadZipURLAsync(PassKey, BetaVersion, Nothing)
        End Sub

        ''' <summary>
        ''' Starts the download URL query without blocking. The string result comes through
        ''' GetSelvaTixDownloadZipURLCompleted.
        ''' </summary>
        Public Overloads Sub GetSelvaTixDownloadZipURLAsync(ByVal PassKey As String, ByVal BetaVersion As Boolean, ByVal userState As Object)
            If (Me.GetSelvaTixDownloadZipURLOperationCompleted Is Nothing) Then
                Me.GetSelvaTixDownloadZipURLOperationCompleted = AddressOf Me.OnGetSelvaTixDownloadZipURLOperationCompleted
            End If
            Me.InvokeAsync("GetSelvaTixDownloadZipURL", New Object() {PassKey, BetaVersion}, Me.GetSelvaTixDownloadZipURLOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' A missing handler means the URL is dropped; subscribe before starting the call to
        ''' receive it.
        ''' </summary>
        Private Sub OnGetSelvaTixDownloadZipURLOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSelvaTixDownloadZipURLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSelvaTixDownloadZipURLCompleted(Me, New GetSelvaTixDownloadZipURLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This takes the same argument pair as
        ''' GetLatestSyvaTixWPFFileVersion_SpecifyVersion and returns a string that is not
        ''' checked here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/GetSelvaTixDownloadZipURL_SpecifyVersion", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSelvaTixDownloadZipURL_SpecifyVersion(ByVal PassKey As String, ByVal Version As SyvaTixWPFVersion) As String
            ' Sends PassKey and the Version object in that order.
            Dim results() As Object = Me.Invoke("GetSelvaTixDownloadZipURL_SpecifyVersion", New Object() {PassKey, Version})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetSelvaTixDownloadZipURL_SpecifyVersionAsync(ByVal PassKey As String, ByVal Version As SyvaTixWPFVersion)
            Me.GetSelvaTixDownloadZipURL_SpecifyVersionAsync(PassKey, Version, Nothing)
        End Sub

        ''' <summary>
        ''' Same serialization path as the blocking call; only the delivery of the result differs.
        ''' </summary>
        Public Overloads Sub GetSelvaTixDownloadZipURL_SpecifyVersionAsync(ByVal PassKey As String, ByVal Version As SyvaTixWPFVersion, ByVal userState As Object)
            If (Me.GetSelvaTixDownloadZipURL_SpecifyVersionOperationCompleted Is Nothing) Then
                Me.GetSelvaTixDownloadZipURL_SpecifyVersionOperationCompleted = AddressOf Me.OnGetSelvaTixDownloadZipURL_SpecifyVersionOperationCompleted
            End If
            Me.InvokeAsync("GetSelvaTixDownloadZipURL_SpecifyVersion", New Object() {PassKey, Version}, Me.GetSelvaTixDownloadZipURL_SpecifyVersionOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Delivers the URL result for the version-specific request.
        ''' </summary>
        Private Sub OnGetSelvaTixDownloadZipURL_SpecifyVersionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSelvaTixDownloadZipURL_SpecifyVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSelvaTixDownloadZipURL_SpecifyVersionCompleted(Me, New GetSelvaTixDownloadZipURL_SpecifyVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/CheckForWPFSyvaTix", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckForWPFSyvaTix(ByVal PassKey As String, ByVal BetaVersion As Boolean) As Boolean
            ' The Boolean comes back as the text true or false and is unboxed here.
            Dim results() As Object = Me.Invoke("CheckForWPFSyvaTix", New Object() {PassKey, BetaVersion})
            ' CType(Nothing, Boolean) yields False, so a reply with no value looks the same as a
            ' real False answer.
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub CheckForWPFSyvaTixAsync(ByVal PassKey As String, ByVal BetaVersion As Boolean)
            Me.CheckForWPFSyvaTixAsync(PassKey, BetaVersion, Nothing)
        End Sub

        ''' <summary>
        ''' The Boolean result reaches CheckForWPFSyvaTixCompleted subscribers through the typed
        ''' args class.
        ''' </summary>
        Public Overloads Sub CheckForWPFSyvaTixAsync(ByVal PassKey As String, ByVal BetaVersion As Boolean, ByVal userState As Object)
            If (Me.CheckForWPFSyvaTixOperationCompleted Is Nothing) Then
                Me.CheckForWPFSyvaTixOperationCompleted = AddressOf Me.OnCheckForWPFSyvaTixOperationCompleted
            End If
            Me.InvokeAsync("CheckForWPFSyvaTix", New Object() {PassKey, BetaVersion}, Me.CheckForWPFSyvaTixOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Handler for the WPF presence check; Error must be checked before the Boolean is read,
        ''' since a failure and a False answer are different outcomes.
        ''' </summary>
        Private Sub OnCheckForWPFSyvaTixOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckForWPFSyvaTixCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckForWPFSyvaTixCompleted(Me, New CheckForWPFSyvaTixCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/CheckSyvaTixVersionAccess", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckSyvaTixVersionAccess(ByVal PassKey As String, ByVal Version As SyvaTixWPFVersion, ByVal Code As String) As Boolean
            ' Three positional arguments: PassKey, the Version object, then Code. Code is a plain
            ' string and is not checked here.
            Dim results() As Object = Me.Invoke("CheckSyvaTixVersionAccess", New Object() {PassKey, Version, Code})
            ' The unboxing gives False both when access is refused and when the reply carries no
            ' value.
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub CheckSyvaTixVersionAccessAsync(ByVal PassKey As String, ByVal Version As SyvaTixWPFVersion, ByVal Code As String)
            Me.CheckSyvaTixVersionAccessAsync(PassKey, Version, Code, Nothing)
        End Sub

        ''' <summary>
        ''' Async form with four arguments, the last of which is the userState carried into
        ''' CheckSyvaTixVersionAccessCompleted.
        ''' </summary>
        Public Overloads Sub CheckSyvaTixVersionAccessAsync(ByVal PassKey As String, ByVal Version As SyvaTixWPFVersion, ByVal Code As String, ByVal userState As Object)
            If (Me.CheckSyvaTixVersionAccessOperationCompleted Is Nothing) Then
                Me.CheckSyvaTixVersionAccessOperationCompleted = AddressOf Me.OnCheckSyvaTixVersionAccessOperationCompleted
            End If
            Me.InvokeAsync("CheckSyvaTixVersionAccess", New Object() {PassKey, Version, Code}, Me.CheckSyvaTixVersionAccessOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises the access-check event with the Boolean result, or with the error if the request
        ''' failed.
        ''' </summary>
        Private Sub OnCheckSyvaTixVersionAccessOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckSyvaTixVersionAccessCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckSyvaTixVersionAccessCompleted(Me, New CheckSyvaTixVersionAccessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/GetWCSettings", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWCSettings(ByVal LicenseKey As String, ByVal PassKey As String) As System.Data.DataSet
            ' LicenseKey comes before PassKey here, the reverse of most operations. Both are
            ' strings, so a call with the two swapped still compiles and only misbehaves on the
            ' server.
            Dim results() As Object = Me.Invoke("GetWCSettings", New Object() {LicenseKey, PassKey})
            ' The settings arrive as a DataSet rebuilt locally from the reply's schema and data.
            Return CType(results(0),System.Data.DataSet)
        End Function

        Public Overloads Sub GetWCSettingsAsync(ByVal LicenseKey As String, ByVal PassKey As String)
            Me.GetWCSettingsAsync(LicenseKey, PassKey, Nothing)
        End Sub

        ''' <summary>
        ''' Keep the LicenseKey, PassKey order here too; both async overloads pass the arguments
        ''' straight through.
        ''' </summary>
        Public Overloads Sub GetWCSettingsAsync(ByVal LicenseKey As String, ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetWCSettingsOperationCompleted Is Nothing) Then
                Me.GetWCSettingsOperationCompleted = AddressOf Me.OnGetWCSettingsOperationCompleted
            End If
            Me.InvokeAsync("GetWCSettings", New Object() {LicenseKey, PassKey}, Me.GetWCSettingsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Delivers the settings DataSet through GetWCSettingsCompleted.
        ''' </summary>
        Private Sub OnGetWCSettingsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetWCSettingsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetWCSettingsCompleted(Me, New GetWCSettingsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/GetWCSettingsEncrypted", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWCSettingsEncrypted(ByVal LicenseKey As String, ByVal PassKey As String) As String
            ' Same argument order as GetWCSettings, but the settings come back as a single string.
            ' This proxy does not decrypt it; that is left to the caller.
            Dim results() As Object = Me.Invoke("GetWCSettingsEncrypted", New Object() {LicenseKey, PassKey})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetWCSettingsEncryptedAsync(ByVal LicenseKey As String, ByVal PassKey As String)
            Me.GetWCSettingsEncryptedAsync(LicenseKey, PassKey, Nothing)
        End Sub

        ''' <summary>
        ''' Starts the encrypted settings request. The raw string is what reaches
        ''' GetWCSettingsEncryptedCompleted.
        ''' </summary>
        Public Overloads Sub GetWCSettingsEncryptedAsync(ByVal LicenseKey As String, ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetWCSettingsEncryptedOperationCompleted Is Nothing) Then
                Me.GetWCSettingsEncryptedOperationCompleted = AddressOf Me.OnGetWCSettingsEncryptedOperationCompleted
            End If
            Me.InvokeAsync("GetWCSettingsEncrypted", New Object() {LicenseKey, PassKey}, Me.GetWCSettingsEncryptedOperationCompleted, userState)
        End Sub

        Private Sub OnGetWCSettingsEncryptedOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetWCSettingsEncryptedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetWCSettingsEncryptedCompleted(Me, New GetWCSettingsEncryptedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/GetWCSettingsValue", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWCSettingsValue(ByVal LicenseKey As String, ByVal SettingName As String, ByVal PassKey As String) As String
            ' Three strings in the order LicenseKey, SettingName, PassKey. SettingName sits
            ' between the two keys, so copying argument order from a neighbouring call is a likely
            ' mistake.
            Dim results() As Object = Me.Invoke("GetWCSettingsValue", New Object() {LicenseKey, SettingName, PassKey})
            ' A single value is returned as a string. Nothing results when the reply element is
            ' empty or nil, and any conversion to another type is left to the caller.
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetWCSettingsValueAsync(ByVal LicenseKey As String, ByVal SettingName As String, ByVal PassKey As String)
            Me.GetWCSettingsValueAsync(LicenseKey, SettingName, PassKey, Nothing)
        End Sub

        ''' <summary>
        ''' Same three strings in the same order as the blocking call, plus userState.
        ''' </summary>
        Public Overloads Sub GetWCSettingsValueAsync(ByVal LicenseKey As String, ByVal SettingName As String, ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetWCSettingsValueOperationCompleted Is Nothing) Then
                Me.GetWCSettingsValueOperationCompleted = AddressOf Me.OnGetWCSettingsValueOperationCompleted
            End If
            Me.InvokeAsync("GetWCSettingsValue", New Object() {LicenseKey, SettingName, PassKey}, Me.GetWCSettingsValueOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Delivers the single setting value for GetWCSettingsValueAsync.
        ''' </summary>
        Private Sub OnGetWCSettingsValueOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetWCSettingsValueCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetWCSettingsValueCompleted(Me, New GetWCSettingsValueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/GetConnectionString", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetConnectionString(ByVal LicenseKey As String, ByVal PassKey As String) As String
            ' LicenseKey and PassKey in that order. The returned connection string is passed to
            ' the caller unchanged.
            Dim results() As Object = Me.Invoke("GetConnectionString", New Object() {LicenseKey, PassKey})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetConnectionStringAsync(ByVal LicenseKey As String, ByVal PassKey As String)
            Me.GetConnectionStringAsync(LicenseKey, PassKey, Nothing)
        End Sub

        ''' <summary>
        ''' Async form of the connection string request; the result travels through
        ''' GetConnectionStringCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub GetConnectionStringAsync(ByVal LicenseKey As String, ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetConnectionStringOperationCompleted Is Nothing) Then
                Me.GetConnectionStringOperationCompleted = AddressOf Me.OnGetConnectionStringOperationCompleted
            End If
            Me.InvokeAsync("GetConnectionString", New Object() {LicenseKey, PassKey}, Me.GetConnectionStringOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' The string result is carried inside the args object, so the handler receives it together
        ''' with any error.
        ''' </summary>
        Private Sub OnGetConnectionStringOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetConnectionStringCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetConnectionStringCompleted(Me, New GetConnectionStringCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/GetBandWidthTestURL", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBandWidthTestURL() As String
            ' New Object(-1) {} declares an array whose upper bound is -1, that is, zero elements,
            ' so the request wrapper is sent with no children. This operation takes no PassKey.
            Dim results() As Object = Me.Invoke("GetBandWidthTestURL", New Object(-1) {})
            ' The test URL string comes back unchanged.
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetBandWidthTestURLAsync()
            Me.GetBandWidthTestURLAsync(Nothing)
        End Sub

        ''' <summary>
        ''' The only async overload here with userState as its sole parameter, since the operation
        ''' takes no arguments of its own.
        ''' </summary>
        Public Overloads Sub GetBandWidthTestURLAsync(ByVal userState As Object)
            If (Me.GetBandWidthTestURLOperationCompleted Is Nothing) Then
                Me.GetBandWidthTestURLOperationCompleted = AddressOf Me.OnGetBandWidthTestURLOperationCompleted
            End If
            ' Also sends an empty argument array, matching the blocking call.
            Me.InvokeAsync("GetBandWidthTestURL", New Object(-1) {}, Me.GetBandWidthTestURLOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Delivers the test URL through GetBandWidthTestURLCompleted.
        ''' </summary>
        Private Sub OnGetBandWidthTestURLOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBandWidthTestURLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBandWidthTestURLCompleted(Me, New GetBandWidthTestURLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/SendMail", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendMail(ByVal PassKey As String, ByVal EmailTo As String, ByVal EmailToDisplayName As String, ByVal EmailFrom As String, ByVal EmailFromDisplayName As String, ByVal Message As String, ByVal Subject As String, ByVal IsHTML As Boolean, ByVal HasAttachments As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal AttachmentFileBinaryArray() As Byte, ByVal AttachmentFileNameWithExtension As String) As Boolean
            ' Eleven arguments in fixed order. AttachmentFileBinaryArray is marked base64Binary,
            ' so the bytes are written as Base64 text, which grows them by a third: 3 bytes become
            ' 4 characters and a 3 MB attachment becomes about 4 MB of request body. This proxy
            ' does not check that HasAttachments agrees with the array or the file name; all three
            ' are sent as given.
            Dim results() As Object = Me.Invoke("SendMail", New Object() {PassKey, EmailTo, EmailToDisplayName, EmailFrom, EmailFromDisplayName, Message, Subject, IsHTML, HasAttachments, AttachmentFileBinaryArray, AttachmentFileNameWithExtension})
            ' A Boolean result; a missing value unboxes to False, the same as a reported failure.
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' This overload has no XmlElementAttribute on the byte array, which does not matter:
        ''' InvokeAsync looks up SendMail by name and uses that method's parameter metadata, so the
        ''' attachment is still Base64 encoded.
        ''' </summary>
        Public Overloads Sub SendMailAsync(ByVal PassKey As String, ByVal EmailTo As String, ByVal EmailToDisplayName As String, ByVal EmailFrom As String, ByVal EmailFromDisplayName As String, ByVal Message As String, ByVal Subject As String, ByVal IsHTML As Boolean, ByVal HasAttachments As Boolean, ByVal AttachmentFileBinaryArray() As Byte, ByVal AttachmentFileNameWithExtension As String)
            Me.SendMailAsync(PassKey, EmailTo, EmailToDisplayName, EmailFrom, EmailFromDisplayName, Message, Subject, IsHTML, HasAttachments, AttachmentFileBinaryArray, AttachmentFileNameWithExtension, Nothing)
        End Sub

        ''' <summary>
        ''' The full-length async overload. Its argument array must list the same eleven values in
        ''' the same order as the blocking call.
        ''' </summary>
        Public Overloads Sub SendMailAsync(ByVal PassKey As String, ByVal EmailTo As String, ByVal EmailToDisplayName As String, ByVal EmailFrom As String, ByVal EmailFromDisplayName As String, ByVal Message As String, ByVal Subject As String, ByVal IsHTML As Boolean, ByVal HasAttachments As Boolean, ByVal AttachmentFileBinaryArray() As Byte, ByVal AttachmentFileNameWithExtension As String, ByVal userState As Object)
            If (Me.SendMailOperationCompleted Is Nothing) Then
                Me.SendMailOperationCompleted = AddressOf Me.OnSendMailOperationCompleted
            End If
            ' The whole attachment is encoded into the request before it goes out, so a large
            ' array raises memory use during the call.
            Me.InvokeAsync("SendMail", New Object() {PassKey, EmailTo, EmailToDisplayName, EmailFrom, EmailFromDisplayName, Message, Subject, IsHTML, HasAttachments, AttachmentFileBinaryArray, AttachmentFileNameWithExtension}, Me.SendMailOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Delivers the mail result, or the failure, to SendMailCompleted subscribers.
        ''' </summary>
        Private Sub OnSendMailOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendMailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendMailCompleted(Me, New SendMailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/SendMailBasic", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendMailBasic(ByVal PassKey As String, ByVal EmailTo As String, ByVal EmailToDisplayName As String, ByVal EmailFrom As String, ByVal EmailFromDisplayName As String, ByVal Message As String, ByVal Subject As String, ByVal IsHTML As Boolean) As Boolean
            ' The first eight arguments of SendMail in the same order, without the attachment
            ' fields. IsHTML is the last element.
            Dim results() As Object = Me.Invoke("SendMailBasic", New Object() {PassKey, EmailTo, EmailToDisplayName, EmailFrom, EmailFromDisplayName, Message, Subject, IsHTML})
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub SendMailBasicAsync(ByVal PassKey As String, ByVal EmailTo As String, ByVal EmailToDisplayName As String, ByVal EmailFrom As String, ByVal EmailFromDisplayName As String, ByVal Message As String, ByVal Subject As String, ByVal IsHTML As Boolean)
            Me.SendMailBasicAsync(PassKey, EmailTo, EmailToDisplayName, EmailFrom, EmailFromDisplayName, Message, Subject, IsHTML, Nothing)
        End Sub

        ''' <summary>
        ''' Eight arguments plus userState, forwarded to InvokeAsync unchanged.
        ''' </summary>
        Public Overloads Sub SendMailBasicAsync(ByVal PassKey As String, ByVal EmailTo As String, ByVal EmailToDisplayName As String, ByVal EmailFrom As String, ByVal EmailFromDisplayName As String, ByVal Message As String, ByVal Subject As String, ByVal IsHTML As Boolean, ByVal userState As Object)
            If (Me.SendMailBasicOperationCompleted Is Nothing) Then
                Me.SendMailBasicOperationCompleted = AddressOf Me.OnSendMailBasicOperationCompleted
            End If
            Me.InvokeAsync("SendMailBasic", New Object() {PassKey, EmailTo, EmailToDisplayName, EmailFrom, EmailFromDisplayName, Message, Subject, IsHTML}, Me.SendMailBasicOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises SendMailBasicCompleted with the Boolean send result.
        ''' </summary>
        Private Sub OnSendMailBasicOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendMailBasicCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendMailBasicCompleted(Me, New SendMailBasicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/GetStandardReports", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStandardReports(ByVal PassKey As String) As System.Data.DataSet
            ' Returns the standard report list as a DataSet, rebuilt locally from the reply.
            Dim results() As Object = Me.Invoke("GetStandardReports", New Object() {PassKey})
            Return CType(results(0),System.Data.DataSet)
        End Function

        Public Overloads Sub GetStandardReportsAsync(ByVal PassKey As String)
            Me.GetStandardReportsAsync(PassKey, Nothing)
        End Sub

        ''' <summary>
        ''' Starts the standard report fetch without blocking.
        ''' </summary>
        Public Overloads Sub GetStandardReportsAsync(ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetStandardReportsOperationCompleted Is Nothing) Then
                Me.GetStandardReportsOperationCompleted = AddressOf Me.OnGetStandardReportsOperationCompleted
            End If
            Me.InvokeAsync("GetStandardReports", New Object() {PassKey}, Me.GetStandardReportsOperationCompleted, userState)
        End Sub

        Private Sub OnGetStandardReportsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStandardReportsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStandardReportsCompleted(Me, New GetStandardReportsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/GetCustomReports", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomReports(ByVal PassKey As String) As System.Data.DataSet
            ' Same shape as GetStandardReports, under a separate SOAPAction.
            Dim results() As Object = Me.Invoke("GetCustomReports", New Object() {PassKey})
            Return CType(results(0),System.Data.DataSet)
        End Function

        Public Overloads Sub GetCustomReportsAsync(ByVal PassKey As String)
            Me.GetCustomReportsAsync(PassKey, Nothing)
        End Sub

        ''' <summary>
        ''' Starts the custom report fetch; the DataSet arrives through GetCustomReportsCompleted.
        ''' </summary>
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

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/AutoGenerateInvoices", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AutoGenerateInvoices(ByVal PassKey As String, ByVal ds As System.Data.DataSet, ByVal LicenseKey As String, ByVal DatabaseName As String, ByVal EmailtoNotify As String, ByVal UserName As String, ByVal ConnectionString As String, ByVal BatchNumber As String, ByVal InvoiceDate As Date, ByVal AnchorMonth As Integer, ByVal ApplyYear As Integer, ByVal memo As String, ByVal IncludeManualInvoicesInDuplicateChecker As Boolean) As String
            ' Thirteen arguments. InvoiceDate travels as an XML dateTime, and AnchorMonth and
            ' ApplyYear are sent as given, with no range checks here. Six neighbouring parameters
            ' are strings (LicenseKey, DatabaseName, EmailtoNotify, UserName, ConnectionString,
            ' BatchNumber), so a call with them misordered still compiles. The whole DataSet
            ' argument, rows included, is serialized into the request.
            Dim results() As Object = Me.Invoke("AutoGenerateInvoices", New Object() {PassKey, ds, LicenseKey, DatabaseName, EmailtoNotify, UserName, ConnectionString, BatchNumber, InvoiceDate, AnchorMonth, ApplyYear, memo, IncludeManualInvoicesInDuplicateChecker})
            ' The outcome comes back as free text; nothing here parses it.
            Return CType(results(0),String)
        End Function

        Public Overloads Sub AutoGenerateInvoicesAsync(ByVal PassKey As String, ByVal ds As System.Data.DataSet, ByVal LicenseKey As String, ByVal DatabaseName As String, ByVal EmailtoNotify As String, ByVal UserName As String, ByVal ConnectionString As String, ByVal BatchNumber As String, ByVal InvoiceDate As Date, ByVal AnchorMonth As Integer, ByVal ApplyYear As Integer, ByVal memo As String, ByVal IncludeManualInvoicesInDuplicateChecker As Boolean)
            Me.AutoGenerateInvoicesAsync(PassKey, ds, LicenseKey, DatabaseName, EmailtoNotify, UserName, ConnectionString, BatchNumber, InvoiceDate, AnchorMonth, ApplyYear, memo, IncludeManualInvoicesInDuplicateChecker, Nothing)
        End Sub

        ''' <summary>
        ''' The longest async overload here: thirteen operation arguments plus userState, in the
        ''' same order as the blocking call.
        ''' </summary>
        Public Overloads Sub AutoGenerateInvoicesAsync(ByVal PassKey As String, ByVal ds As System.Data.DataSet, ByVal LicenseKey As String, ByVal DatabaseName As String, ByVal EmailtoNotify As String, ByVal UserName As String, ByVal ConnectionString As String, ByVal BatchNumber As String, ByVal InvoiceDate As Date, ByVal AnchorMonth As Integer, ByVal ApplyYear As Integer, ByVal memo As String, ByVal IncludeManualInvoicesInDuplicateChecker As Boolean, ByVal userState As Object)
            If (Me.AutoGenerateInvoicesOperationCompleted Is Nothing) Then
                Me.AutoGenerateInvoicesOperationCompleted = AddressOf Me.OnAutoGenerateInvoicesOperationCompleted
            End If
            ' The DataSet argument is serialized while the request is being written, so changing
            ' it before the call completes can change what is sent.
            Me.InvokeAsync("AutoGenerateInvoices", New Object() {PassKey, ds, LicenseKey, DatabaseName, EmailtoNotify, UserName, ConnectionString, BatchNumber, InvoiceDate, AnchorMonth, ApplyYear, memo, IncludeManualInvoicesInDuplicateChecker}, Me.AutoGenerateInvoicesOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Delivers the invoice run's text result through AutoGenerateInvoicesCompleted.
        ''' </summary>
        Private Sub OnAutoGenerateInvoicesOperationCompleted(ByVal arg As Object)
            If (Not (Me.AutoGenerateInvoicesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AutoGenerateInvoicesCompleted(Me, New AutoGenerateInvoicesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/AutoGenerateEventInvoices", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AutoGenerateEventInvoices(ByVal PassKey As String, ByVal ds As System.Data.DataSet, ByVal LicenseKey As String, ByVal DatabaseName As String, ByVal EmailtoNotify As String, ByVal UserName As String, ByVal ConnectionString As String) As String
            ' Seven arguments in the same order as the first seven of AutoGenerateInvoices:
            ' PassKey, the DataSet, LicenseKey, DatabaseName, EmailtoNotify, UserName,
            ' ConnectionString.
            Dim results() As Object = Me.Invoke("AutoGenerateEventInvoices", New Object() {PassKey, ds, LicenseKey, DatabaseName, EmailtoNotify, UserName, ConnectionString})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub AutoGenerateEventInvoicesAsync(ByVal PassKey As String, ByVal ds As System.Data.DataSet, ByVal LicenseKey As String, ByVal DatabaseName As String, ByVal EmailtoNotify As String, ByVal UserName As String, ByVal ConnectionString As String)
            Me.AutoGenerateEventInvoicesAsync(PassKey, ds, LicenseKey, DatabaseName, EmailtoNotify, UserName, ConnectionString, Nothing)
        End Sub

        ''' <summary>
        ''' Async form with the same seven-argument shape, plus userState.
        ''' </summary>
        Public Overloads Sub AutoGenerateEventInvoicesAsync(ByVal PassKey As String, ByVal ds As System.Data.DataSet, ByVal LicenseKey As String, ByVal DatabaseName As String, ByVal EmailtoNotify As String, ByVal UserName As String, ByVal ConnectionString As String, ByVal userState As Object)
            If (Me.AutoGenerateEventInvoicesOperationCompleted Is Nothing) Then
                Me.AutoGenerateEventInvoicesOperationCompleted = AddressOf Me.OnAutoGenerateEventInvoicesOperationCompleted
            End If
            Me.InvokeAsync("AutoGenerateEventInvoices", New Object() {PassKey, ds, LicenseKey, DatabaseName, EmailtoNotify, UserName, ConnectionString}, Me.AutoGenerateEventInvoicesOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises AutoGenerateEventInvoicesCompleted with the server's text result.
        ''' </summary>
        Private Sub OnAutoGenerateEventInvoicesOperationCompleted(ByVal arg As Object)
            If (Not (Me.AutoGenerateEventInvoicesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AutoGenerateEventInvoicesCompleted(Me, New AutoGenerateEventInvoicesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/AutoGenerateOneTimeInvoices", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AutoGenerateOneTimeInvoices(ByVal PassKey As String, ByVal ds As System.Data.DataSet, ByVal LicenseKey As String, ByVal DatabaseName As String, ByVal EmailtoNotify As String, ByVal UserName As String, ByVal ConnectionString As String) As String
            ' Same seven-argument shape as AutoGenerateEventInvoices; only the operation name
            ' differs, so the two are easy to call by mistake.
            Dim results() As Object = Me.Invoke("AutoGenerateOneTimeInvoices", New Object() {PassKey, ds, LicenseKey, DatabaseName, EmailtoNotify, UserName, ConnectionString})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub AutoGenerateOneTimeInvoicesAsync(ByVal PassKey As String, ByVal ds As System.Data.DataSet, ByVal LicenseKey As String, ByVal DatabaseName As String, ByVal EmailtoNotify As String, ByVal UserName As String, ByVal ConnectionString As String)
            Me.AutoGenerateOneTimeInvoicesAsync(PassKey, ds, LicenseKey, DatabaseName, EmailtoNotify, UserName, ConnectionString, Nothing)
        End Sub

        ''' <summary>
        ''' Forwards the seven values and userState under the one-time invoice operation name.
        ''' </summary>
        Public Overloads Sub AutoGenerateOneTimeInvoicesAsync(ByVal PassKey As String, ByVal ds As System.Data.DataSet, ByVal LicenseKey As String, ByVal DatabaseName As String, ByVal EmailtoNotify As String, ByVal UserName As String, ByVal ConnectionString As String, ByVal userState As Object)
            If (Me.AutoGenerateOneTimeInvoicesOperationCompleted Is Nothing) Then
                Me.AutoGenerateOneTimeInvoicesOperationCompleted = AddressOf Me.OnAutoGenerateOneTimeInvoicesOperationCompleted
            End If
            Me.InvokeAsync("AutoGenerateOneTimeInvoices", New Object() {PassKey, ds, LicenseKey, DatabaseName, EmailtoNotify, UserName, ConnectionString}, Me.AutoGenerateOneTimeInvoicesOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Delivers the one-time invoice result string.
        ''' </summary>
        Private Sub OnAutoGenerateOneTimeInvoicesOperationCompleted(ByVal arg As Object)
            If (Not (Me.AutoGenerateOneTimeInvoicesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AutoGenerateOneTimeInvoicesCompleted(Me, New AutoGenerateOneTimeInvoicesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/RunARBProcess", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub RunARBProcess(ByVal PassKey As String)
            ' The reply array is ignored because the operation returns nothing. The call still
            ' blocks until the response arrives and still throws on a fault, which is its only way
            ' of reporting failure.
            Me.Invoke("RunARBProcess", New Object() {PassKey})
        End Sub

        Public Overloads Sub RunARBProcessAsync(ByVal PassKey As String)
            Me.RunARBProcessAsync(PassKey, Nothing)
        End Sub

        ''' <summary>
        ''' Async form of the void operation; completion reports only the error, the cancellation
        ''' flag and userState.
        ''' </summary>
        Public Overloads Sub RunARBProcessAsync(ByVal PassKey As String, ByVal userState As Object)
            If (Me.RunARBProcessOperationCompleted Is Nothing) Then
                Me.RunARBProcessOperationCompleted = AddressOf Me.OnRunARBProcessOperationCompleted
            End If
            Me.InvokeAsync("RunARBProcess", New Object() {PassKey}, Me.RunARBProcessOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Because the operation returns nothing, this handler never reads invokeArgs.Results.
        ''' </summary>
        Private Sub OnRunARBProcessOperationCompleted(ByVal arg As Object)
            If (Not (Me.RunARBProcessCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No result to carry, so the standard AsyncCompletedEventArgs is built from the
                ' error, cancellation flag and user state.
                RaiseEvent RunARBProcessCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/GetWCIISLogData", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWCIISLogData(ByVal StartDate As Date, ByVal EndDate As Date) As System.Data.DataSet
            ' Takes no PassKey; the two Date values are the only arguments. This proxy does not
            ' check that StartDate comes before EndDate, so a reversed range reaches the server as
            ' given.
            Dim results() As Object = Me.Invoke("GetWCIISLogData", New Object() {StartDate, EndDate})
            ' The log rows come back as a DataSet rebuilt on this side.
            Return CType(results(0),System.Data.DataSet)
        End Function

        Public Overloads Sub GetWCIISLogDataAsync(ByVal StartDate As Date, ByVal EndDate As Date)
            Me.GetWCIISLogDataAsync(StartDate, EndDate, Nothing)
        End Sub

        ''' <summary>
        ''' Starts the log query without blocking, which suits large date ranges whose DataSet takes
        ''' time to arrive.
        ''' </summary>
        Public Overloads Sub GetWCIISLogDataAsync(ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            If (Me.GetWCIISLogDataOperationCompleted Is Nothing) Then
                Me.GetWCIISLogDataOperationCompleted = AddressOf Me.OnGetWCIISLogDataOperationCompleted
            End If
            Me.InvokeAsync("GetWCIISLogData", New Object() {StartDate, EndDate}, Me.GetWCIISLogDataOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Delivers the log DataSet through GetWCIISLogDataCompleted.
        ''' </summary>
        Private Sub OnGetWCIISLogDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetWCIISLogDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetWCIISLogDataCompleted(Me, New GetWCIISLogDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/GetZipCodeData", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetZipCodeData(ByVal PassKey As String, ByVal ZipCode As String) As dsZipCodes
            ' ZipCode is a string, so a code written with leading zeros keeps them, which an
            ' Integer parameter would lose.
            Dim results() As Object = Me.Invoke("GetZipCodeData", New Object() {PassKey, ZipCode})
            ' The reply is cast to dsZipCodes rather than a plain DataSet, so it must deserialize
            ' to that type.
            Return CType(results(0),dsZipCodes)
        End Function

        Public Overloads Sub GetZipCodeDataAsync(ByVal PassKey As String, ByVal ZipCode As String)
            Me.GetZipCodeDataAsync(PassKey, ZipCode, Nothing)
        End Sub

        ''' <summary>
        ''' Async form of the lookup; the typed result travels through
        ''' GetZipCodeDataCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub GetZipCodeDataAsync(ByVal PassKey As String, ByVal ZipCode As String, ByVal userState As Object)
            If (Me.GetZipCodeDataOperationCompleted Is Nothing) Then
                Me.GetZipCodeDataOperationCompleted = AddressOf Me.OnGetZipCodeDataOperationCompleted
            End If
            Me.InvokeAsync("GetZipCodeData", New Object() {PassKey, ZipCode}, Me.GetZipCodeDataOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Delivers the zip code data for GetZipCodeDataAsync.
        ''' </summary>
        Private Sub OnGetZipCodeDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetZipCodeDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetZipCodeDataCompleted(Me, New GetZipCodeDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/GetBannerAds", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBannerAds(ByVal PassKey As String, ByVal Keyword As String, ByVal MaxBanners As Integer, ByVal ExactKeywordSearch As Boolean, ByVal ExcludeBannerNames As String, ByVal IgnoreWebContentImageCache As Boolean, ByVal IgnoreBannerIDsCommaSeperatedList As String, ByVal EntityID As Integer) As System.Data.DataSet
            ' Eight arguments in a fixed order. IgnoreBannerIDsCommaSeperatedList is one string,
            ' so the caller joins the IDs with commas before the call; nothing here splits or
            ' validates it. MaxBanners and EntityID are sent as given, with no range checks.
            Dim results() As Object = Me.Invoke("GetBannerAds", New Object() {PassKey, Keyword, MaxBanners, ExactKeywordSearch, ExcludeBannerNames, IgnoreWebContentImageCache, IgnoreBannerIDsCommaSeperatedList, EntityID})
            ' The banners come back as a DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function

        Public Overloads Sub GetBannerAdsAsync(ByVal PassKey As String, ByVal Keyword As String, ByVal MaxBanners As Integer, ByVal ExactKeywordSearch As Boolean, ByVal ExcludeBannerNames As String, ByVal IgnoreWebContentImageCache As Boolean, ByVal IgnoreBannerIDsCommaSeperatedList As String, ByVal EntityID As Integer)
            Me.GetBannerAdsAsync(PassKey, Keyword, MaxBanners, ExactKeywordSearch, ExcludeBannerNames, IgnoreWebContentImageCache, IgnoreBannerIDsCommaSeperatedList, EntityID, Nothing)
        End Sub

        ''' <summary>
        ''' Eight values plus userState; keep this array in step with the blocking call if a
        ''' parameter is ever added.
        ''' </summary>
        Public Overloads Sub GetBannerAdsAsync(ByVal PassKey As String, ByVal Keyword As String, ByVal MaxBanners As Integer, ByVal ExactKeywordSearch As Boolean, ByVal ExcludeBannerNames As String, ByVal IgnoreWebContentImageCache As Boolean, ByVal IgnoreBannerIDsCommaSeperatedList As String, ByVal EntityID As Integer, ByVal userState As Object)
            If (Me.GetBannerAdsOperationCompleted Is Nothing) Then
                Me.GetBannerAdsOperationCompleted = AddressOf Me.OnGetBannerAdsOperationCompleted
            End If
            Me.InvokeAsync("GetBannerAds", New Object() {PassKey, Keyword, MaxBanners, ExactKeywordSearch, ExcludeBannerNames, IgnoreWebContentImageCache, IgnoreBannerIDsCommaSeperatedList, EntityID}, Me.GetBannerAdsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Delivers the banner DataSet through GetBannerAdsCompleted.
        ''' </summary>
        Private Sub OnGetBannerAdsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBannerAdsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBannerAdsCompleted(Me, New GetBannerAdsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/GetStandardCategories", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStandardCategories(ByVal PassKey As String) As System.Data.DataSet
            ' Only PassKey is sent; the categories come back as a DataSet.
            Dim results() As Object = Me.Invoke("GetStandardCategories", New Object() {PassKey})
            Return CType(results(0),System.Data.DataSet)
        End Function

        Public Overloads Sub GetStandardCategoriesAsync(ByVal PassKey As String)
            Me.GetStandardCategoriesAsync(PassKey, Nothing)
        End Sub

        ''' <summary>
        ''' Starts the category fetch without blocking.
        ''' </summary>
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

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/GetWebSiteFolderSize", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWebSiteFolderSize(ByVal PassKey As String) As Double
            ' Returns a Double, while the two operations that follow, whose names end in InGigs,
            ' return Long and so can only yield whole numbers.
            Dim results() As Object = Me.Invoke("GetWebSiteFolderSize", New Object() {PassKey})
            ' CType unboxes the reply; a missing value gives 0.
            Return CType(results(0),Double)
        End Function

        Public Overloads Sub GetWebSiteFolderSizeAsync(ByVal PassKey As String)
            Me.GetWebSiteFolderSizeAsync(PassKey, Nothing)
        End Sub

        ''' <summary>
        ''' The Double result reaches subscribers through GetWebSiteFolderSizeCompletedEventArgs.
        ''' </summary>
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

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/GetWebSiteFolderSizeWithoutLogFilesInGigs", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWebSiteFolderSizeWithoutLogFilesInGigs(ByVal PassKey As String) As Long
            ' Returned as Long, so any fractional part has to be dropped on the server; this proxy
            ' only unboxes the value.
            Dim results() As Object = Me.Invoke("GetWebSiteFolderSizeWithoutLogFilesInGigs", New Object() {PassKey})
            Return CType(results(0),Long)
        End Function

        Public Overloads Sub GetWebSiteFolderSizeWithoutLogFilesInGigsAsync(ByVal PassKey As String)
            Me.GetWebSiteFolderSizeWithoutLogFilesInGigsAsync(PassKey, Nothing)
        End Sub

        ''' <summary>
        ''' Async form of the Long-returning size query.
        ''' </summary>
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

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/GetWebsiteLogFileFolderSizeInGigs", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWebsiteLogFileFolderSizeInGigs(ByVal PassKey As String) As Long
            ' Also returns Long; note the different capitalisation of Website in this operation's
            ' name, which must match the SOAPAction exactly.
            Dim results() As Object = Me.Invoke("GetWebsiteLogFileFolderSizeInGigs", New Object() {PassKey})
            Return CType(results(0),Long)
        End Function

        Public Overloads Sub GetWebsiteLogFileFolderSizeInGigsAsync(ByVal PassKey As String)
            Me.GetWebsiteLogFileFolderSizeInGigsAsync(PassKey, Nothing)
        End Sub

        ''' <summary>
        ''' Starts the log folder size query without blocking.
        ''' </summary>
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

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/GetLogFileFolderSize", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLogFileFolderSize(ByVal PassKey As String) As Double
            ' Returns a Double, like GetWebSiteFolderSize, and unlike the Long results of the two
            ' operations above.
            Dim results() As Object = Me.Invoke("GetLogFileFolderSize", New Object() {PassKey})
            Return CType(results(0),Double)
        End Function

        Public Overloads Sub GetLogFileFolderSizeAsync(ByVal PassKey As String)
            Me.GetLogFileFolderSizeAsync(PassKey, Nothing)
        End Sub

        ''' <summary>
        ''' Async form of the log folder size query.
        ''' </summary>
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

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/GetCommonAndCustomVirtualURLS", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCommonAndCustomVirtualURLS(ByVal PassKey As String, ByVal IncludeProfileNames As Boolean) As System.Data.DataSet
            ' IncludeProfileNames is sent as the second element; the rows come back as a DataSet.
            Dim results() As Object = Me.Invoke("GetCommonAndCustomVirtualURLS", New Object() {PassKey, IncludeProfileNames})
            Return CType(results(0),System.Data.DataSet)
        End Function

        Public Overloads Sub GetCommonAndCustomVirtualURLSAsync(ByVal PassKey As String, ByVal IncludeProfileNames As Boolean)
            Me.GetCommonAndCustomVirtualURLSAsync(PassKey, IncludeProfileNames, Nothing)
        End Sub

        ''' <summary>
        ''' Forwards PassKey, the flag and userState.
        ''' </summary>
        Public Overloads Sub GetCommonAndCustomVirtualURLSAsync(ByVal PassKey As String, ByVal IncludeProfileNames As Boolean, ByVal userState As Object)
            If (Me.GetCommonAndCustomVirtualURLSOperationCompleted Is Nothing) Then
                Me.GetCommonAndCustomVirtualURLSOperationCompleted = AddressOf Me.OnGetCommonAndCustomVirtualURLSOperationCompleted
            End If
            Me.InvokeAsync("GetCommonAndCustomVirtualURLS", New Object() {PassKey, IncludeProfileNames}, Me.GetCommonAndCustomVirtualURLSOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Delivers the URL DataSet through GetCommonAndCustomVirtualURLSCompleted.
        ''' </summary>
        Private Sub OnGetCommonAndCustomVirtualURLSOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCommonAndCustomVirtualURLSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCommonAndCustomVirtualURLSCompleted(Me, New GetCommonAndCustomVirtualURLSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/GetRestrictedURLCharacters", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRestrictedURLCharacters(ByVal PassKey As String) As String()
            ' The reply is an array of strings. An empty list and no list are different results:
            ' the first gives a zero-length array and the second Nothing.
            Dim results() As Object = Me.Invoke("GetRestrictedURLCharacters", New Object() {PassKey})
            ' CType to String() lets Nothing through, so a caller must handle a Nothing array as
            ' well as an empty one.
            Return CType(results(0),String())
        End Function

        Public Overloads Sub GetRestrictedURLCharactersAsync(ByVal PassKey As String)
            Me.GetRestrictedURLCharactersAsync(PassKey, Nothing)
        End Sub

        ''' <summary>
        ''' Starts the restricted character query without blocking.
        ''' </summary>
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

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/GetCharacterToReplaceSpacesWithInURLPath", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCharacterToReplaceSpacesWithInURLPath(ByVal PassKey As String) As String
            ' The replacement comes back as a String rather than a Char, so its type does not
            ' limit it to one character.
            Dim results() As Object = Me.Invoke("GetCharacterToReplaceSpacesWithInURLPath", New Object() {PassKey})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetCharacterToReplaceSpacesWithInURLPathAsync(ByVal PassKey As String)
            Me.GetCharacterToReplaceSpacesWithInURLPathAsync(PassKey, Nothing)
        End Sub

        ''' <summary>
        ''' Async form of the replacement character query.
        ''' </summary>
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

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/GetURLSafeStringWithSpaceCharacterReplacement", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetURLSafeStringWithSpaceCharacterReplacement(ByVal PassKey As String, ByVal URLString As String) As String
            ' URLString is sent raw; any change to it happens on the server, and this proxy
            ' returns the result unchanged.
            Dim results() As Object = Me.Invoke("GetURLSafeStringWithSpaceCharacterReplacement", New Object() {PassKey, URLString})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetURLSafeStringWithSpaceCharacterReplacementAsync(ByVal PassKey As String, ByVal URLString As String)
            Me.GetURLSafeStringWithSpaceCharacterReplacementAsync(PassKey, URLString, Nothing)
        End Sub

        ''' <summary>
        ''' PassKey, URLString and userState, passed straight to InvokeAsync.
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

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/RecordWCError", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecordWCError(ByVal PassKey As String, ByVal ErrorDate As String, ByVal UserName As String, ByVal DBName As String, ByVal StackTrace As String, ByVal ErrorMessage As String, ByVal FormName As String, ByVal InnerException As String) As String
            ' ErrorDate is a String, so whatever format the caller builds is sent as it is.
            ' StackTrace and InnerException are plain text, and long ones grow the request.
            Dim results() As Object = Me.Invoke("RecordWCError", New Object() {PassKey, ErrorDate, UserName, DBName, StackTrace, ErrorMessage, FormName, InnerException})
            ' The reply string is returned without interpretation.
            Return CType(results(0),String)
        End Function

        Public Overloads Sub RecordWCErrorAsync(ByVal PassKey As String, ByVal ErrorDate As String, ByVal UserName As String, ByVal DBName As String, ByVal StackTrace As String, ByVal ErrorMessage As String, ByVal FormName As String, ByVal InnerException As String)
            Me.RecordWCErrorAsync(PassKey, ErrorDate, UserName, DBName, StackTrace, ErrorMessage, FormName, InnerException, Nothing)
        End Sub

        ''' <summary>
        ''' Lets errors be recorded without blocking the caller. If no handler is subscribed, a
        ''' failure to record is silently discarded in OnRecordWCErrorOperationCompleted.
        ''' </summary>
        Public Overloads Sub RecordWCErrorAsync(ByVal PassKey As String, ByVal ErrorDate As String, ByVal UserName As String, ByVal DBName As String, ByVal StackTrace As String, ByVal ErrorMessage As String, ByVal FormName As String, ByVal InnerException As String, ByVal userState As Object)
            If (Me.RecordWCErrorOperationCompleted Is Nothing) Then
                Me.RecordWCErrorOperationCompleted = AddressOf Me.OnRecordWCErrorOperationCompleted
            End If
            Me.InvokeAsync("RecordWCError", New Object() {PassKey, ErrorDate, UserName, DBName, StackTrace, ErrorMessage, FormName, InnerException}, Me.RecordWCErrorOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Delivers the recording result through RecordWCErrorCompleted.
        ''' </summary>
        Private Sub OnRecordWCErrorOperationCompleted(ByVal arg As Object)
            If (Not (Me.RecordWCErrorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RecordWCErrorCompleted(Me, New RecordWCErrorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/RecordUserData", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecordUserData(ByVal PassKey As String, ByVal LicenseKey As String, ByVal ComputerName As String, ByVal ComputerUsername As String, ByVal WCVersionCurrent As String, ByVal WCVersionNew As String, ByVal DaysUntilAbsoluteUpdate As Integer, ByVal UpdateNow As Boolean, ByVal UpdateLater As Boolean, ByVal MustUpdateNotice As Boolean) As Boolean
            ' Ten arguments. DaysUntilAbsoluteUpdate is an Integer sent as given, and the three
            ' trailing Booleans travel as separate elements, so their order must stay UpdateNow,
            ' UpdateLater, MustUpdateNotice.
            Dim results() As Object = Me.Invoke("RecordUserData", New Object() {PassKey, LicenseKey, ComputerName, ComputerUsername, WCVersionCurrent, WCVersionNew, DaysUntilAbsoluteUpdate, UpdateNow, UpdateLater, MustUpdateNotice})
            ' A missing result unboxes to False.
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub RecordUserDataAsync(ByVal PassKey As String, ByVal LicenseKey As String, ByVal ComputerName As String, ByVal ComputerUsername As String, ByVal WCVersionCurrent As String, ByVal WCVersionNew As String, ByVal DaysUntilAbsoluteUpdate As Integer, ByVal UpdateNow As Boolean, ByVal UpdateLater As Boolean, ByVal MustUpdateNotice As Boolean)
            Me.RecordUserDataAsync(PassKey, LicenseKey, ComputerName, ComputerUsername, WCVersionCurrent, WCVersionNew, DaysUntilAbsoluteUpdate, UpdateNow, UpdateLater, MustUpdateNotice, Nothing)
        End Sub

        ''' <summary>
        ''' Ten values plus userState, in the same order as the blocking call.
        ''' </summary>
        Public Overloads Sub RecordUserDataAsync(ByVal PassKey As String, ByVal LicenseKey As String, ByVal ComputerName As String, ByVal ComputerUsername As String, ByVal WCVersionCurrent As String, ByVal WCVersionNew As String, ByVal DaysUntilAbsoluteUpdate As Integer, ByVal UpdateNow As Boolean, ByVal UpdateLater As Boolean, ByVal MustUpdateNotice As Boolean, ByVal userState As Object)
            If (Me.RecordUserDataOperationCompleted Is Nothing) Then
                Me.RecordUserDataOperationCompleted = AddressOf Me.OnRecordUserDataOperationCompleted
            End If
            Me.InvokeAsync("RecordUserData", New Object() {PassKey, LicenseKey, ComputerName, ComputerUsername, WCVersionCurrent, WCVersionNew, DaysUntilAbsoluteUpdate, UpdateNow, UpdateLater, MustUpdateNotice}, Me.RecordUserDataOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Delivers the Boolean recording result.
        ''' </summary>
        Private Sub OnRecordUserDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.RecordUserDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RecordUserDataCompleted(Me, New RecordUserDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/Twitter_RecordTweet", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Twitter_RecordTweet(ByVal PassKey As String, ByVal Tweet As String)
            ' A void operation: the reply is ignored, and only an exception shows that the call
            ' failed.
            Me.Invoke("Twitter_RecordTweet", New Object() {PassKey, Tweet})
        End Sub

        Public Overloads Sub Twitter_RecordTweetAsync(ByVal PassKey As String, ByVal Tweet As String)
            Me.Twitter_RecordTweetAsync(PassKey, Tweet, Nothing)
        End Sub

        ''' <summary>
        ''' Async form; completion carries no result, only the error, the cancellation flag and
        ''' userState.
        ''' </summary>
        Public Overloads Sub Twitter_RecordTweetAsync(ByVal PassKey As String, ByVal Tweet As String, ByVal userState As Object)
            If (Me.Twitter_RecordTweetOperationCompleted Is Nothing) Then
                Me.Twitter_RecordTweetOperationCompleted = AddressOf Me.OnTwitter_RecordTweetOperationCompleted
            End If
            Me.InvokeAsync("Twitter_RecordTweet", New Object() {PassKey, Tweet}, Me.Twitter_RecordTweetOperationCompleted, userState)
        End Sub

        Private Sub OnTwitter_RecordTweetOperationCompleted(ByVal arg As Object)
            If (Not (Me.Twitter_RecordTweetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Uses the plain AsyncCompletedEventArgs, the same as RunARBProcess, because there
                ' is no return value.
                RaiseEvent Twitter_RecordTweetCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/DataQuery_GetViewNamesXML", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DataQuery_GetViewNamesXML(ByVal PassKey As String, ByVal FileName As String, ByVal GetAnyway As Boolean) As String
            ' Three positional arguments: PassKey, FileName and GetAnyway. The XML comes back as a
            ' plain string, not as a parsed document.
            Dim results() As Object = Me.Invoke("DataQuery_GetViewNamesXML", New Object() {PassKey, FileName, GetAnyway})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub DataQuery_GetViewNamesXMLAsync(ByVal PassKey As String, ByVal FileName As String, ByVal GetAnyway As Boolean)
            Me.DataQuery_GetViewNamesXMLAsync(PassKey, FileName, GetAnyway, Nothing)
        End Sub

        ''' <summary>
        ''' Async form of the view name query; the XML text arrives through
        ''' DataQuery_GetViewNamesXMLCompleted.
        ''' </summary>
        Public Overloads Sub DataQuery_GetViewNamesXMLAsync(ByVal PassKey As String, ByVal FileName As String, ByVal GetAnyway As Boolean, ByVal userState As Object)
            If (Me.DataQuery_GetViewNamesXMLOperationCompleted Is Nothing) Then
                Me.DataQuery_GetViewNamesXMLOperationCompleted = AddressOf Me.OnDataQuery_GetViewNamesXMLOperationCompleted
            End If
            Me.InvokeAsync("DataQuery_GetViewNamesXML", New Object() {PassKey, FileName, GetAnyway}, Me.DataQuery_GetViewNamesXMLOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Delivers the XML string result.
        ''' </summary>
        Private Sub OnDataQuery_GetViewNamesXMLOperationCompleted(ByVal arg As Object)
            If (Not (Me.DataQuery_GetViewNamesXMLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DataQuery_GetViewNamesXMLCompleted(Me, New DataQuery_GetViewNamesXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.internalservice.example/GetUpdateDateAndOverrideDataSet", RequestNamespace:="http://www.internalservice.example/", ResponseNamespace:="http://www.internalservice.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUpdateDateAndOverrideDataSet(ByVal LicenseKey As String, ByVal PassKey As String) As System.Data.DataSet
            ' LicenseKey before PassKey, like GetWCSettings and GetConnectionString; the result is
            ' a DataSet.
            Dim results() As Object = Me.Invoke("GetUpdateDateAndOverrideDataSet", New Object() {LicenseKey, PassKey})
            Return CType(results(0),System.Data.DataSet)
        End Function

        Public Overloads Sub GetUpdateDateAndOverrideDataSetAsync(ByVal LicenseKey As String, ByVal PassKey As String)
            Me.GetUpdateDateAndOverrideDataSetAsync(LicenseKey, PassKey, Nothing)
        End Sub

        ''' <summary>
        ''' Keeps the LicenseKey, PassKey order when forwarding to InvokeAsync.
        ''' </summary>
        Public Overloads Sub GetUpdateDateAndOverrideDataSetAsync(ByVal LicenseKey As String, ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetUpdateDateAndOverrideDataSetOperationCompleted Is Nothing) Then
                Me.GetUpdateDateAndOverrideDataSetOperationCompleted = AddressOf Me.OnGetUpdateDateAndOverrideDataSetOperationCompleted
            End If
            Me.InvokeAsync("GetUpdateDateAndOverrideDataSet", New Object() {LicenseKey, PassKey}, Me.GetUpdateDateAndOverrideDataSetOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Delivers the update date DataSet through GetUpdateDateAndOverrideDataSetCompleted.
        ''' </summary>
        Private Sub OnGetUpdateDateAndOverrideDataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUpdateDateAndOverrideDataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUpdateDateAndOverrideDataSetCompleted(Me, New GetUpdateDateAndOverrideDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Makes the base class's protected CancelAsync callable from outside. It cancels the
        ''' pending call that was started with the same userState, and that call's Completed event
        ''' then arrives with Cancelled set to True. A token that matches no pending call has no
        ''' effect.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Decides whether url names a localhost endpoint on a port of at least 1024; Nothing or
        ''' empty input gives False. Only the host name localhost counts, compared without regard to
        ''' case, so a loopback IP address or the machine's own name gives False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed string makes the Uri constructor throw UriFormatException,
            ' which propagates to the constructor or the Url setter that called this function.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Uri.Port reports the scheme's default when the URL has no port, so an http localhost
            ' address without a port counts as 80 and fails, while port 1024 itself passes.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Any other host, or a localhost port below 1024, leads here.
            Return false
        End Function
    End Class

End Namespace
