' Wraps a SOAP web service as ordinary .NET calls, built on SoapHttpClientProtocol. Every
' operation follows the same path. The blocking function packs its arguments into an object array
' in declaration order, and Invoke sends them as a document/literal wrapped request. Element zero
' of the returned array is then cast to the declared return type. The asynchronous path creates
' one SendOrPostCallback per operation on first use and hands it to InvokeAsync; that callback
' turns the InvokeCompletedEventArgs into the matching Completed event. The constructor reads the
' endpoint from application settings, and the shadowed Url and UseDefaultCredentials properties
' share one flag that decides whether default credentials are dropped when the URL moves off a
' local host.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WCWS

    ''' <summary>
    ''' This is the client proxy for the EVRATORLoginSoap binding. Each service operation appears three
    ''' ways: a blocking function, two ...Async subs, and a ...Completed event raised when an async
    ''' call ends. The namespace here and in every method attribute must match what the service
    ''' expects, or requests will not be matched to its operations. DebuggerStepThrough makes the
    ''' debugger step over these members, and DesignerCategory "code" opens the file in the code
    ''' editor instead of a designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Web.Services.WebServiceBindingAttribute(Name:="EVRATORLoginSoap", [Namespace]:="http://service.example/")> _
    Public Class EVRATORLogin
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Cached completion delegate for GetConfigFileAsync. It stays Nothing until the first
        ''' asynchronous call and is then reused by later calls, so no new delegate is built per
        ''' request. Each of the SendOrPostCallback fields that follow plays the same role for the
        ''' operation named in it.
        ''' </summary>
        Private GetConfigFileOperationCompleted As System.Threading.SendOrPostCallback

        Private GetConfigDatasetOperationCompleted As System.Threading.SendOrPostCallback

        Private GetUserLicensesOperationCompleted As System.Threading.SendOrPostCallback

        Private GetSyvaTixLoginFormURLOperationCompleted As System.Threading.SendOrPostCallback

        Private GetSyvaTixLoginFormURL2OperationCompleted As System.Threading.SendOrPostCallback

        Private GetSyvaTixCompressedEXEURLOperationCompleted As System.Threading.SendOrPostCallback

        Private GetSyvaTixCompressedEXEURL2OperationCompleted As System.Threading.SendOrPostCallback

        Private GetSyvaTixCompressedBETAEXEURL2OperationCompleted As System.Threading.SendOrPostCallback

        Private GetSyvaTixVersionOperationCompleted As System.Threading.SendOrPostCallback

        Private GetSyvaTixVersion2OperationCompleted As System.Threading.SendOrPostCallback

        Private GetSyvaTixBetaVersionOperationCompleted As System.Threading.SendOrPostCallback

        Private GetBandwidthTestURLOperationCompleted As System.Threading.SendOrPostCallback

        Private GetConnectionStringOperationCompleted As System.Threading.SendOrPostCallback

        Private GetWebRootOperationCompleted As System.Threading.SendOrPostCallback

        Private GetDatabaseServerOperationCompleted As System.Threading.SendOrPostCallback

        Private GetInitialCatalogOperationCompleted As System.Threading.SendOrPostCallback

        Private GetPasswordOperationCompleted As System.Threading.SendOrPostCallback

        Private IsLegacyClientOperationCompleted As System.Threading.SendOrPostCallback

        Private IsLegacyClientWithDirectoryOperationCompleted As System.Threading.SendOrPostCallback

        Private IsLegacyClientWithCalendarOperationCompleted As System.Threading.SendOrPostCallback

        Private IsLegacyClientWithENewsOperationCompleted As System.Threading.SendOrPostCallback

        Private GetUsernameOperationCompleted As System.Threading.SendOrPostCallback

        Private GetAllClientConnectionStringsOperationCompleted As System.Threading.SendOrPostCallback

        Private GetDataSetOperationCompleted As System.Threading.SendOrPostCallback

        Private EncryptOperationCompleted As System.Threading.SendOrPostCallback

        Private DecryptOperationCompleted As System.Threading.SendOrPostCallback

        Private GetWelraNoProfileIDOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' False only while default credentials were switched on by the constructor because the
        ''' endpoint looked local. It becomes true when the constructor saw a non-local endpoint or
        ''' when any caller assigns UseDefaultCredentials. The Url setter reads it to decide whether
        ''' it may switch those credentials off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            ' Must stay the first statement, as VB requires of an explicit base constructor call;
            ' the base state it creates is what the Url setter and the local check read next.
            MyBase.New
            ' Goes through the shadowed Url setter, not straight to the base property. On a fresh
            ' object the previous base URL is not yet a local endpoint, so the setter just stores
            ' the value. The setting must hold an absolute URI, because the check on the next line
            ' parses it with System.Uri.
            Me.Url = My.MySettings.Default.BelreNo_WCWS_EVRATORLogin
            ' Example: a setting whose host is localhost and whose port is 8080 passes the local
            ' test, since 8080 is at or above 1024. The proxy then authenticates with the
            ' process's default credentials without the caller asking.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigned through the shadowed property, which as a side effect marks the value
                ' as explicitly chosen.
                Me.UseDefaultCredentials = true
                ' Undoes that side effect, recording that the credentials came from this automatic
                ' rule. This must follow the assignment above, or the Url setter would treat the
                ' value as the caller's choice and never withdraw it.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Nothing was changed automatically for a remote endpoint. With the flag true, the
                ' Url setter's first condition set can never pass, so later URL changes leave
                ' credentials as they are.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' Hides the base Url so that changing the endpoint can withdraw automatically enabled
        ''' default credentials. Code that holds the object through a SoapHttpClientProtocol-typed
        ''' reference calls the base property instead and bypasses this rule.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three tests must hold: the current endpoint is local, the credentials were
                ' enabled automatically, and the new endpoint is not local. AndAlso stops at the
                ' first False, so the new value is parsed by System.Uri only when the first two
                ' pass. Example: created for localhost on port 8080, then set to a remote host.
                ' The previous URL is local, the flag is false and the new one is not local, so
                ' default credentials are turned off.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true) _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false)) _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays false; going through the
                    ' shadowed property would mark this automatic change as the caller's. No
                    ' branch here turns the credentials back on if the URL later returns to a
                    ' local host.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored after the credential check because that check needs the previous value
                ' still held in MyBase.Url.
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Hides the base property so that any assignment by a caller, True or False, is remembered
        ''' as deliberate.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once this is true, the Url setter stops changing credentials for the life of the
                ' object, because only the constructor ever sets the flag back to false.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' Raised when an asynchronous GetConfigFile call ends, with the error, cancellation state
        ''' and user state of that invocation passed into its arguments. Each event that follows
        ''' pairs with the Async methods of the operation it is named after in the same way.
        ''' </summary>
        Public Event GetConfigFileCompleted As GetConfigFileCompletedEventHandler

        Public Event GetConfigDatasetCompleted As GetConfigDatasetCompletedEventHandler

        Public Event GetUserLicensesCompleted As GetUserLicensesCompletedEventHandler

        Public Event GetSyvaTixLoginFormURLCompleted As GetSyvaTixLoginFormURLCompletedEventHandler

        Public Event GetSyvaTixLoginFormURL2Completed As GetSyvaTixLoginFormURL2CompletedEventHandler

        Public Event GetSyvaTixCompressedEXEURLCompleted As GetSyvaTixCompressedEXEURLCompletedEventHandler

        Public Event GetSyvaTixCompressedEXEURL2Completed As GetSyvaTixCompressedEXEURL2CompletedEventHandler

        Public Event GetSyvaTixCompressedBETAEXEURL2Completed As GetSyvaTixCompressedBETAEXEURL2CompletedEventHandler

        Public Event GetSyvaTixVersionCompleted As GetSyvaTixVersionCompletedEventHandler

        Public Event GetSyvaTixVersion2Completed As GetSyvaTixVersion2CompletedEventHandler

        Public Event GetSyvaTixBetaVersionCompleted As GetSyvaTixBetaVersionCompletedEventHandler

        Public Event GetBandwidthTestURLCompleted As GetBandwidthTestURLCompletedEventHandler

        Public Event GetConnectionStringCompleted As GetConnectionStringCompletedEventHandler

        Public Event GetWebRootCompleted As GetWebRootCompletedEventHandler

        Public Event GetDatabaseServerCompleted As GetDatabaseServerCompletedEventHandler

        Public Event GetInitialCatalogCompleted As GetInitialCatalogCompletedEventHandler

        Public Event GetPasswordCompleted As GetPasswordCompletedEventHandler

        Public Event IsLegacyClientCompleted As IsLegacyClientCompletedEventHandler

        Public Event IsLegacyClientWithDirectoryCompleted As IsLegacyClientWithDirectoryCompletedEventHandler

        Public Event IsLegacyClientWithCalendarCompleted As IsLegacyClientWithCalendarCompletedEventHandler

        Public Event IsLegacyClientWithENewsCompleted As IsLegacyClientWithENewsCompletedEventHandler

        Public Event GetUsernameCompleted As GetUsernameCompletedEventHandler

        Public Event GetAllClientConnectionStringsCompleted As GetAllClientConnectionStringsCompletedEventHandler

        Public Event GetDataSetCompleted As GetDataSetCompletedEventHandler

        Public Event EncryptCompleted As EncryptCompletedEventHandler

        Public Event DecryptCompleted As DecryptCompletedEventHandler

        Public Event GetWelraNoProfileIDCompleted As GetWelraNoProfileIDCompletedEventHandler

        ''' <summary>
        ''' The first argument is the SOAPAction header value, and RequestNamespace and
        ''' ResponseNamespace set the XML namespace of the wrapper elements. With Literal use and
        ''' Wrapped style, the request body is one element named after the operation, and its
        ''' children are named after the VB parameters. Renaming LicenseKey or PassKey here
        ''' therefore changes the XML the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/GetConfigFile", RequestNamespace:="http://service.example/", ResponseNamespace:="http://service.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetConfigFile(ByVal LicenseKey As String, ByVal PassKey As String) As String
            ' Invoke finds this method's SOAP metadata by the name string, so the string must
            ' equal the VB method name exactly. The array is matched to the parameter list by
            ' position, LicenseKey then PassKey. A SOAP fault is thrown from this call as a
            ' SoapException, and a transport failure as a WebException.
            Dim results() As Object = Me.Invoke("GetConfigFile", New Object() {LicenseKey, PassKey})
            ' Invoke returns the response values as an object array with the return value at index
            ' zero; the cast turns that object into the declared String.
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Forwards with Nothing as the user state, so handlers of GetConfigFileCompleted see no
        ''' caller token and cannot tell concurrent calls apart.
        ''' </summary>
        Public Overloads Sub GetConfigFileAsync(ByVal LicenseKey As String, ByVal PassKey As String)
            Me.GetConfigFileAsync(LicenseKey, PassKey, Nothing)
        End Sub

        ''' <summary>
        ''' userState is handed through unchanged to the completion event. It is also the key the
        ''' base class uses to track the pending call and the object CancelAsync must be given to
        ''' cancel it.
        ''' </summary>
        Public Overloads Sub GetConfigFileAsync(ByVal LicenseKey As String, ByVal PassKey As String, ByVal userState As Object)
            ' Built only once and kept in the field, so later calls reuse the same
            ' SendOrPostCallback instead of creating a new one each time.
            If (Me.GetConfigFileOperationCompleted Is Nothing) Then
                Me.GetConfigFileOperationCompleted = AddressOf Me.OnGetConfigFileOperationCompleted
            End If
            ' InvokeAsync returns at once. The callback later runs through the synchronization
            ' context that was current when the call started, so in a Windows Forms or WPF
            ' application the event is raised on the UI thread.
            Me.InvokeAsync("GetConfigFile", New Object() {LicenseKey, PassKey}, Me.GetConfigFileOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Takes the InvokeCompletedEventArgs as a plain Object because SendOrPostCallback has a
        ''' single Object parameter.
        ''' </summary>
        Private Sub OnGetConfigFileOperationCompleted(ByVal arg As Object)
            ' GetConfigFileCompletedEvent is the hidden backing delegate VB generates for the
            ' GetConfigFileCompleted event. When nothing has subscribed it is Nothing, and the
            ' cast and the argument object are skipped.
            If (Not (Me.GetConfigFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into this operation's own
                ' argument type. A failure therefore reaches the handler as a value rather than
                ' being thrown.
                RaiseEvent GetConfigFileCompleted(Me, New GetConfigFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/GetConfigDataset", RequestNamespace:="http://service.example/", ResponseNamespace:="http://service.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetConfigDataset(ByVal LicenseKey As String, ByVal PassKey As String) As System.Data.DataSet
            ' Same two-string request as GetConfigFile, but the service answers with a DataSet,
            ' which the XML serializer rebuilds from the response before the cast.
            Dim results() As Object = Me.Invoke("GetConfigDataset", New Object() {LicenseKey, PassKey})
            ' The cast raises InvalidCastException if the deserialized value is some other type. A
            ' Nothing value passes through as Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function

        Public Overloads Sub GetConfigDatasetAsync(ByVal LicenseKey As String, ByVal PassKey As String)
            Me.GetConfigDatasetAsync(LicenseKey, PassKey, Nothing)
        End Sub

        Public Overloads Sub GetConfigDatasetAsync(ByVal LicenseKey As String, ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetConfigDatasetOperationCompleted Is Nothing) Then
                Me.GetConfigDatasetOperationCompleted = AddressOf Me.OnGetConfigDatasetOperationCompleted
            End If
            ' This array must list the same values in the same order as the blocking
            ' GetConfigDataset, because both are sent under one operation name and share its SOAP
            ' metadata.
            Me.InvokeAsync("GetConfigDataset", New Object() {LicenseKey, PassKey}, Me.GetConfigDatasetOperationCompleted, userState)
        End Sub

        Private Sub OnGetConfigDatasetOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetConfigDatasetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetConfigDatasetCompleted(Me, New GetConfigDatasetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/GetUserLicenses", RequestNamespace:="http://service.example/", ResponseNamespace:="http://service.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetUserLicenses(ByVal LicenseKey As String, ByVal PassKey As String) As Integer
            Dim results() As Object = Me.Invoke("GetUserLicenses", New Object() {LicenseKey, PassKey})
            ' CType unboxes the result to Integer. In VB a Nothing converts to 0 rather than
            ' throwing, so an absent value reads as zero.
            Return CType(results(0),Integer)
        End Function

        Public Overloads Sub GetUserLicensesAsync(ByVal LicenseKey As String, ByVal PassKey As String)
            Me.GetUserLicensesAsync(LicenseKey, PassKey, Nothing)
        End Sub

        Public Overloads Sub GetUserLicensesAsync(ByVal LicenseKey As String, ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetUserLicensesOperationCompleted Is Nothing) Then
                Me.GetUserLicensesOperationCompleted = AddressOf Me.OnGetUserLicensesOperationCompleted
            End If
            ' Only the two strings travel in the request; userState stays on the client and is
            ' never serialized.
            Me.InvokeAsync("GetUserLicenses", New Object() {LicenseKey, PassKey}, Me.GetUserLicensesOperationCompleted, userState)
        End Sub

        Private Sub OnGetUserLicensesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUserLicensesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUserLicensesCompleted(Me, New GetUserLicensesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/GetSyvaTixLoginFormURL", RequestNamespace:="http://service.example/", ResponseNamespace:="http://service.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetSyvaTixLoginFormURL(ByVal PassKey As String) As String
            ' The request carries a single element, PassKey. No LicenseKey is sent for this
            ' operation, nor for any other SyvaTix operation or GetBandwidthTestURL.
            Dim results() As Object = Me.Invoke("GetSyvaTixLoginFormURL", New Object() {PassKey})
            ' The URL is returned as plain text, and this method does not check its format before
            ' handing it back.
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetSyvaTixLoginFormURLAsync(ByVal PassKey As String)
            ' Delegates to the overload with state so both entry points share one cached callback
            ' and one InvokeAsync path.
            Me.GetSyvaTixLoginFormURLAsync(PassKey, Nothing)
        End Sub

        Public Overloads Sub GetSyvaTixLoginFormURLAsync(ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetSyvaTixLoginFormURLOperationCompleted Is Nothing) Then
                Me.GetSyvaTixLoginFormURLOperationCompleted = AddressOf Me.OnGetSyvaTixLoginFormURLOperationCompleted
            End If
            Me.InvokeAsync("GetSyvaTixLoginFormURL", New Object() {PassKey}, Me.GetSyvaTixLoginFormURLOperationCompleted, userState)
        End Sub

        Private Sub OnGetSyvaTixLoginFormURLOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSyvaTixLoginFormURLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSyvaTixLoginFormURLCompleted(Me, New GetSyvaTixLoginFormURLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/GetSyvaTixLoginFormURL2", RequestNamespace:="http://service.example/", ResponseNamespace:="http://service.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetSyvaTixLoginFormURL2(ByVal PassKey As String) As String
            ' A distinct operation from GetSyvaTixLoginFormURL with its own SOAPAction and wrapper
            ' element, even though the request shape is identical. The numeric suffix is part of
            ' the name the service matches.
            Dim results() As Object = Me.Invoke("GetSyvaTixLoginFormURL2", New Object() {PassKey})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetSyvaTixLoginFormURL2Async(ByVal PassKey As String)
            Me.GetSyvaTixLoginFormURL2Async(PassKey, Nothing)
        End Sub

        Public Overloads Sub GetSyvaTixLoginFormURL2Async(ByVal PassKey As String, ByVal userState As Object)
            ' Keeps its own cached delegate, separate from the unsuffixed operation's, so each
            ' completion is routed to its own event.
            If (Me.GetSyvaTixLoginFormURL2OperationCompleted Is Nothing) Then
                Me.GetSyvaTixLoginFormURL2OperationCompleted = AddressOf Me.OnGetSyvaTixLoginFormURL2OperationCompleted
            End If
            Me.InvokeAsync("GetSyvaTixLoginFormURL2", New Object() {PassKey}, Me.GetSyvaTixLoginFormURL2OperationCompleted, userState)
        End Sub

        Private Sub OnGetSyvaTixLoginFormURL2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSyvaTixLoginFormURL2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSyvaTixLoginFormURL2Completed(Me, New GetSyvaTixLoginFormURL2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/GetSyvaTixCompressedEXEURL", RequestNamespace:="http://service.example/", ResponseNamespace:="http://service.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetSyvaTixCompressedEXEURL(ByVal PassKey As String) As String
            ' If the response element is empty or absent, the caller gets an empty string or
            ' Nothing and must handle both.
            Dim results() As Object = Me.Invoke("GetSyvaTixCompressedEXEURL", New Object() {PassKey})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetSyvaTixCompressedEXEURLAsync(ByVal PassKey As String)
            Me.GetSyvaTixCompressedEXEURLAsync(PassKey, Nothing)
        End Sub

        Public Overloads Sub GetSyvaTixCompressedEXEURLAsync(ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetSyvaTixCompressedEXEURLOperationCompleted Is Nothing) Then
                Me.GetSyvaTixCompressedEXEURLOperationCompleted = AddressOf Me.OnGetSyvaTixCompressedEXEURLOperationCompleted
            End If
            ' The operation name appears in the attribute, in Invoke and in InvokeAsync. All three
            ' must change together if the service renames it.
            Me.InvokeAsync("GetSyvaTixCompressedEXEURL", New Object() {PassKey}, Me.GetSyvaTixCompressedEXEURLOperationCompleted, userState)
        End Sub

        Private Sub OnGetSyvaTixCompressedEXEURLOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSyvaTixCompressedEXEURLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSyvaTixCompressedEXEURLCompleted(Me, New GetSyvaTixCompressedEXEURLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/GetSyvaTixCompressedEXEURL2", RequestNamespace:="http://service.example/", ResponseNamespace:="http://service.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetSyvaTixCompressedEXEURL2(ByVal PassKey As String) As String
            Dim results() As Object = Me.Invoke("GetSyvaTixCompressedEXEURL2", New Object() {PassKey})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetSyvaTixCompressedEXEURL2Async(ByVal PassKey As String)
            Me.GetSyvaTixCompressedEXEURL2Async(PassKey, Nothing)
        End Sub

        Public Overloads Sub GetSyvaTixCompressedEXEURL2Async(ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetSyvaTixCompressedEXEURL2OperationCompleted Is Nothing) Then
                Me.GetSyvaTixCompressedEXEURL2OperationCompleted = AddressOf Me.OnGetSyvaTixCompressedEXEURL2OperationCompleted
            End If
            Me.InvokeAsync("GetSyvaTixCompressedEXEURL2", New Object() {PassKey}, Me.GetSyvaTixCompressedEXEURL2OperationCompleted, userState)
        End Sub

        Private Sub OnGetSyvaTixCompressedEXEURL2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSyvaTixCompressedEXEURL2CompletedEvent) Is Nothing) Then
                ' invokeArgs.Error is passed along rather than thrown. A failed asynchronous call
                ' therefore surfaces only through this event and goes unnoticed if no handler is
                ' attached.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSyvaTixCompressedEXEURL2Completed(Me, New GetSyvaTixCompressedEXEURL2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/GetSyvaTixCompressedBETAEXEURL2", RequestNamespace:="http://service.example/", ResponseNamespace:="http://service.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetSyvaTixCompressedBETAEXEURL2(ByVal PassKey As String) As String
            ' The casing of BETA is part of the SOAP action and of the wrapper element name. XML
            ' names are case sensitive, so it must stay exactly as written.
            Dim results() As Object = Me.Invoke("GetSyvaTixCompressedBETAEXEURL2", New Object() {PassKey})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetSyvaTixCompressedBETAEXEURL2Async(ByVal PassKey As String)
            Me.GetSyvaTixCompressedBETAEXEURL2Async(PassKey, Nothing)
        End Sub

        Public Overloads Sub GetSyvaTixCompressedBETAEXEURL2Async(ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetSyvaTixCompressedBETAEXEURL2OperationCompleted Is Nothing) Then
                Me.GetSyvaTixCompressedBETAEXEURL2OperationCompleted = AddressOf Me.OnGetSyvaTixCompressedBETAEXEURL2OperationCompleted
            End If
            Me.InvokeAsync("GetSyvaTixCompressedBETAEXEURL2", New Object() {PassKey}, Me.GetSyvaTixCompressedBETAEXEURL2OperationCompleted, userState)
        End Sub

        Private Sub OnGetSyvaTixCompressedBETAEXEURL2OperationCompleted(ByVal arg As Object)
            ' The subscriber check runs when the result arrives, not when the call starts. A
            ' handler attached after GetSyvaTixCompressedBETAEXEURL2Async but before completion
            ' still receives it.
            If (Not (Me.GetSyvaTixCompressedBETAEXEURL2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSyvaTixCompressedBETAEXEURL2Completed(Me, New GetSyvaTixCompressedBETAEXEURL2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/GetSyvaTixVersion", RequestNamespace:="http://service.example/", ResponseNamespace:="http://service.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetSyvaTixVersion(ByVal PassKey As String) As String
            ' The version comes back as an unparsed String; any comparison between versions is up
            ' to the caller.
            Dim results() As Object = Me.Invoke("GetSyvaTixVersion", New Object() {PassKey})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetSyvaTixVersionAsync(ByVal PassKey As String)
            Me.GetSyvaTixVersionAsync(PassKey, Nothing)
        End Sub

        Public Overloads Sub GetSyvaTixVersionAsync(ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetSyvaTixVersionOperationCompleted Is Nothing) Then
                Me.GetSyvaTixVersionOperationCompleted = AddressOf Me.OnGetSyvaTixVersionOperationCompleted
            End If
            ' Concurrent version checks started with different userState objects can be told apart
            ' in GetSyvaTixVersionCompleted by the UserState each carries.
            Me.InvokeAsync("GetSyvaTixVersion", New Object() {PassKey}, Me.GetSyvaTixVersionOperationCompleted, userState)
        End Sub

        Private Sub OnGetSyvaTixVersionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSyvaTixVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSyvaTixVersionCompleted(Me, New GetSyvaTixVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/GetSyvaTixVersion2", RequestNamespace:="http://service.example/", ResponseNamespace:="http://service.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetSyvaTixVersion2(ByVal PassKey As String) As String
            ' The suffix 2 ties this to the other suffixed operations in name only. Each is an
            ' independent request, and this code enforces no link between their answers.
            Dim results() As Object = Me.Invoke("GetSyvaTixVersion2", New Object() {PassKey})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetSyvaTixVersion2Async(ByVal PassKey As String)
            Me.GetSyvaTixVersion2Async(PassKey, Nothing)
        End Sub

        Public Overloads Sub GetSyvaTixVersion2Async(ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetSyvaTixVersion2OperationCompleted Is Nothing) Then
                Me.GetSyvaTixVersion2OperationCompleted = AddressOf Me.OnGetSyvaTixVersion2OperationCompleted
            End If
            Me.InvokeAsync("GetSyvaTixVersion2", New Object() {PassKey}, Me.GetSyvaTixVersion2OperationCompleted, userState)
        End Sub

        Private Sub OnGetSyvaTixVersion2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSyvaTixVersion2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSyvaTixVersion2Completed(Me, New GetSyvaTixVersion2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This is a separate operation from GetSyvaTixVersion, with the same
        ''' single-parameter request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/GetSyvaTixBetaVersion", RequestNamespace:="http://service.example/", ResponseNamespace:="http://service.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetSyvaTixBetaVersion(ByVal PassKey As String) As String
            Dim results() As Object = Me.Invoke("GetSyvaTixBetaVersion", New Object() {PassKey})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetSyvaTixBetaVersionAsync(ByVal PassKey As String)
            Me.GetSyvaTixBetaVersionAsync(PassKey, Nothing)
        End Sub

        Public Overloads Sub GetSyvaTixBetaVersionAsync(ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetSyvaTixBetaVersionOperationCompleted Is Nothing) Then
                Me.GetSyvaTixBetaVersionOperationCompleted = AddressOf Me.OnGetSyvaTixBetaVersionOperationCompleted
            End If
            ' The field, event and handler named here belong to this operation alone. Copying this
            ' block for a new operation needs a new field, event and handler, or completions would
            ' be raised on the wrong event.
            Me.InvokeAsync("GetSyvaTixBetaVersion", New Object() {PassKey}, Me.GetSyvaTixBetaVersionOperationCompleted, userState)
        End Sub

        Private Sub OnGetSyvaTixBetaVersionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSyvaTixBetaVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSyvaTixBetaVersionCompleted(Me, New GetSyvaTixBetaVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/GetBandwidthTestURL", RequestNamespace:="http://service.example/", ResponseNamespace:="http://service.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetBandwidthTestURL(ByVal PassKey As String) As String
            ' Only the test URL is fetched here; this proxy performs no measurement of its own.
            Dim results() As Object = Me.Invoke("GetBandwidthTestURL", New Object() {PassKey})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetBandwidthTestURLAsync(ByVal PassKey As String)
            Me.GetBandwidthTestURLAsync(PassKey, Nothing)
        End Sub

        Public Overloads Sub GetBandwidthTestURLAsync(ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetBandwidthTestURLOperationCompleted Is Nothing) Then
                Me.GetBandwidthTestURLOperationCompleted = AddressOf Me.OnGetBandwidthTestURLOperationCompleted
            End If
            Me.InvokeAsync("GetBandwidthTestURL", New Object() {PassKey}, Me.GetBandwidthTestURLOperationCompleted, userState)
        End Sub

        Private Sub OnGetBandwidthTestURLOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBandwidthTestURLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBandwidthTestURLCompleted(Me, New GetBandwidthTestURLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/GetConnectionString", RequestNamespace:="http://service.example/", ResponseNamespace:="http://service.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetConnectionString(ByVal LicenseKey As String, ByVal PassKey As String) As String
            ' The connection string is returned exactly as the service sends it, with no parsing
            ' or validation.
            Dim results() As Object = Me.Invoke("GetConnectionString", New Object() {LicenseKey, PassKey})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetConnectionStringAsync(ByVal LicenseKey As String, ByVal PassKey As String)
            Me.GetConnectionStringAsync(LicenseKey, PassKey, Nothing)
        End Sub

        Public Overloads Sub GetConnectionStringAsync(ByVal LicenseKey As String, ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetConnectionStringOperationCompleted Is Nothing) Then
                Me.GetConnectionStringOperationCompleted = AddressOf Me.OnGetConnectionStringOperationCompleted
            End If
            Me.InvokeAsync("GetConnectionString", New Object() {LicenseKey, PassKey}, Me.GetConnectionStringOperationCompleted, userState)
        End Sub

        Private Sub OnGetConnectionStringOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetConnectionStringCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetConnectionStringCompleted(Me, New GetConnectionStringCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/GetWebRoot", RequestNamespace:="http://service.example/", ResponseNamespace:="http://service.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetWebRoot(ByVal LicenseKey As String, ByVal PassKey As String) As String
            ' LicenseKey comes before PassKey, as in the other per-license lookups. Swapping the
            ' two arguments at a call site would still serialize without error because both are
            ' strings, so the mistake would show only in the service's answer.
            Dim results() As Object = Me.Invoke("GetWebRoot", New Object() {LicenseKey, PassKey})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetWebRootAsync(ByVal LicenseKey As String, ByVal PassKey As String)
            Me.GetWebRootAsync(LicenseKey, PassKey, Nothing)
        End Sub

        Public Overloads Sub GetWebRootAsync(ByVal LicenseKey As String, ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetWebRootOperationCompleted Is Nothing) Then
                Me.GetWebRootOperationCompleted = AddressOf Me.OnGetWebRootOperationCompleted
            End If
            Me.InvokeAsync("GetWebRoot", New Object() {LicenseKey, PassKey}, Me.GetWebRootOperationCompleted, userState)
        End Sub

        Private Sub OnGetWebRootOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetWebRootCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetWebRootCompleted(Me, New GetWebRootCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/GetDatabaseServer", RequestNamespace:="http://service.example/", ResponseNamespace:="http://service.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetDatabaseServer(ByVal LicenseKey As String, ByVal PassKey As String) As String
            ' Each single-value lookup in this group is its own HTTP round trip, so fetching
            ' several of them costs one request each.
            Dim results() As Object = Me.Invoke("GetDatabaseServer", New Object() {LicenseKey, PassKey})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetDatabaseServerAsync(ByVal LicenseKey As String, ByVal PassKey As String)
            Me.GetDatabaseServerAsync(LicenseKey, PassKey, Nothing)
        End Sub

        Public Overloads Sub GetDatabaseServerAsync(ByVal LicenseKey As String, ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetDatabaseServerOperationCompleted Is Nothing) Then
                Me.GetDatabaseServerOperationCompleted = AddressOf Me.OnGetDatabaseServerOperationCompleted
            End If
            Me.InvokeAsync("GetDatabaseServer", New Object() {LicenseKey, PassKey}, Me.GetDatabaseServerOperationCompleted, userState)
        End Sub

        Private Sub OnGetDatabaseServerOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDatabaseServerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDatabaseServerCompleted(Me, New GetDatabaseServerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/GetInitialCatalog", RequestNamespace:="http://service.example/", ResponseNamespace:="http://service.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetInitialCatalog(ByVal LicenseKey As String, ByVal PassKey As String) As String
            ' Blocks the calling thread until the response arrives or the protocol's Timeout
            ' elapses. On a UI thread, GetInitialCatalogAsync avoids freezing the interface.
            Dim results() As Object = Me.Invoke("GetInitialCatalog", New Object() {LicenseKey, PassKey})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetInitialCatalogAsync(ByVal LicenseKey As String, ByVal PassKey As String)
            Me.GetInitialCatalogAsync(LicenseKey, PassKey, Nothing)
        End Sub

        Public Overloads Sub GetInitialCatalogAsync(ByVal LicenseKey As String, ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetInitialCatalogOperationCompleted Is Nothing) Then
                Me.GetInitialCatalogOperationCompleted = AddressOf Me.OnGetInitialCatalogOperationCompleted
            End If
            Me.InvokeAsync("GetInitialCatalog", New Object() {LicenseKey, PassKey}, Me.GetInitialCatalogOperationCompleted, userState)
        End Sub

        Private Sub OnGetInitialCatalogOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInitialCatalogCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInitialCatalogCompleted(Me, New GetInitialCatalogCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/GetPassword", RequestNamespace:="http://service.example/", ResponseNamespace:="http://service.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetPassword(ByVal LicenseKey As String, ByVal PassKey As String) As String
            ' Returned as a plain String, exactly as the service sends it.
            Dim results() As Object = Me.Invoke("GetPassword", New Object() {LicenseKey, PassKey})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetPasswordAsync(ByVal LicenseKey As String, ByVal PassKey As String)
            Me.GetPasswordAsync(LicenseKey, PassKey, Nothing)
        End Sub

        Public Overloads Sub GetPasswordAsync(ByVal LicenseKey As String, ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetPasswordOperationCompleted Is Nothing) Then
                Me.GetPasswordOperationCompleted = AddressOf Me.OnGetPasswordOperationCompleted
            End If
            ' LicenseKey and PassKey travel in the SOAP body, so their protection in transit
            ' depends on the scheme of the Url set on this proxy.
            Me.InvokeAsync("GetPassword", New Object() {LicenseKey, PassKey}, Me.GetPasswordOperationCompleted, userState)
        End Sub

        Private Sub OnGetPasswordOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPasswordCompleted(Me, New GetPasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/IsLegacyClient", RequestNamespace:="http://service.example/", ResponseNamespace:="http://service.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function IsLegacyClient(ByVal LicenseKey As String, ByVal PassKey As String) As Boolean
            Dim results() As Object = Me.Invoke("IsLegacyClient", New Object() {LicenseKey, PassKey})
            ' The result is unboxed to Boolean; in VB a Nothing result converts to False rather
            ' than throwing.
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub IsLegacyClientAsync(ByVal LicenseKey As String, ByVal PassKey As String)
            Me.IsLegacyClientAsync(LicenseKey, PassKey, Nothing)
        End Sub

        Public Overloads Sub IsLegacyClientAsync(ByVal LicenseKey As String, ByVal PassKey As String, ByVal userState As Object)
            If (Me.IsLegacyClientOperationCompleted Is Nothing) Then
                Me.IsLegacyClientOperationCompleted = AddressOf Me.OnIsLegacyClientOperationCompleted
            End If
            Me.InvokeAsync("IsLegacyClient", New Object() {LicenseKey, PassKey}, Me.IsLegacyClientOperationCompleted, userState)
        End Sub

        Private Sub OnIsLegacyClientOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsLegacyClientCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IsLegacyClientCompleted(Me, New IsLegacyClientCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/IsLegacyClientWithDirectory", RequestNamespace:="http://service.example/", ResponseNamespace:="http://service.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function IsLegacyClientWithDirectory(ByVal LicenseKey As String, ByVal PassKey As String) As Boolean
            ' Each IsLegacyClientWith call asks the service one separate yes/no question, and
            ' nothing here combines its answer with IsLegacyClient.
            Dim results() As Object = Me.Invoke("IsLegacyClientWithDirectory", New Object() {LicenseKey, PassKey})
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub IsLegacyClientWithDirectoryAsync(ByVal LicenseKey As String, ByVal PassKey As String)
            Me.IsLegacyClientWithDirectoryAsync(LicenseKey, PassKey, Nothing)
        End Sub

        Public Overloads Sub IsLegacyClientWithDirectoryAsync(ByVal LicenseKey As String, ByVal PassKey As String, ByVal userState As Object)
            If (Me.IsLegacyClientWithDirectoryOperationCompleted Is Nothing) Then
                Me.IsLegacyClientWithDirectoryOperationCompleted = AddressOf Me.OnIsLegacyClientWithDirectoryOperationCompleted
            End If
            Me.InvokeAsync("IsLegacyClientWithDirectory", New Object() {LicenseKey, PassKey}, Me.IsLegacyClientWithDirectoryOperationCompleted, userState)
        End Sub

        Private Sub OnIsLegacyClientWithDirectoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsLegacyClientWithDirectoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IsLegacyClientWithDirectoryCompleted(Me, New IsLegacyClientWithDirectoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/IsLegacyClientWithCalendar", RequestNamespace:="http://service.example/", ResponseNamespace:="http://service.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function IsLegacyClientWithCalendar(ByVal LicenseKey As String, ByVal PassKey As String) As Boolean
            Dim results() As Object = Me.Invoke("IsLegacyClientWithCalendar", New Object() {LicenseKey, PassKey})
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub IsLegacyClientWithCalendarAsync(ByVal LicenseKey As String, ByVal PassKey As String)
            Me.IsLegacyClientWithCalendarAsync(LicenseKey, PassKey, Nothing)
        End Sub

        Public Overloads Sub IsLegacyClientWithCalendarAsync(ByVal LicenseKey As String, ByVal PassKey As String, ByVal userState As Object)
            If (Me.IsLegacyClientWithCalendarOperationCompleted Is Nothing) Then
                Me.IsLegacyClientWithCalendarOperationCompleted = AddressOf Me.OnIsLegacyClientWithCalendarOperationCompleted
            End If
            Me.InvokeAsync("IsLegacyClientWithCalendar", New Object() {LicenseKey, PassKey}, Me.IsLegacyClientWithCalendarOperationCompleted, userState)
        End Sub

        Private Sub OnIsLegacyClientWithCalendarOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsLegacyClientWithCalendarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IsLegacyClientWithCalendarCompleted(Me, New IsLegacyClientWithCalendarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/IsLegacyClientWithENews", RequestNamespace:="http://service.example/", ResponseNamespace:="http://service.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function IsLegacyClientWithENews(ByVal LicenseKey As String, ByVal PassKey As String) As Boolean
            Dim results() As Object = Me.Invoke("IsLegacyClientWithENews", New Object() {LicenseKey, PassKey})
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub IsLegacyClientWithENewsAsync(ByVal LicenseKey As String, ByVal PassKey As String)
            Me.IsLegacyClientWithENewsAsync(LicenseKey, PassKey, Nothing)
        End Sub

        Public Overloads Sub IsLegacyClientWithENewsAsync(ByVal LicenseKey As String, ByVal PassKey As String, ByVal userState As Object)
            If (Me.IsLegacyClientWithENewsOperationCompleted Is Nothing) Then
                Me.IsLegacyClientWithENewsOperationCompleted = AddressOf Me.OnIsLegacyClientWithENewsOperationCompleted
            End If
            Me.InvokeAsync("IsLegacyClientWithENews", New Object() {LicenseKey, PassKey}, Me.IsLegacyClientWithENewsOperationCompleted, userState)
        End Sub

        Private Sub OnIsLegacyClientWithENewsOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsLegacyClientWithENewsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IsLegacyClientWithENewsCompleted(Me, New IsLegacyClientWithENewsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/GetUsername", RequestNamespace:="http://service.example/", ResponseNamespace:="http://service.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetUsername(ByVal LicenseKey As String, ByVal PassKey As String) As String
            Dim results() As Object = Me.Invoke("GetUsername", New Object() {LicenseKey, PassKey})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetUsernameAsync(ByVal LicenseKey As String, ByVal PassKey As String)
            Me.GetUsernameAsync(LicenseKey, PassKey, Nothing)
        End Sub

        Public Overloads Sub GetUsernameAsync(ByVal LicenseKey As String, ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetUsernameOperationCompleted Is Nothing) Then
                Me.GetUsernameOperationCompleted = AddressOf Me.OnGetUsernameOperationCompleted
            End If
            Me.InvokeAsync("GetUsername", New Object() {LicenseKey, PassKey}, Me.GetUsernameOperationCompleted, userState)
        End Sub

        Private Sub OnGetUsernameOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUsernameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUsernameCompleted(Me, New GetUsernameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/GetAllClientConnectionStrings", RequestNamespace:="http://service.example/", ResponseNamespace:="http://service.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetAllClientConnectionStrings(ByVal PassKey As String, ByVal AdminPassKey As String) As System.Data.DataSet
            ' Unlike the per-license lookups, this takes PassKey first and AdminPassKey second,
            ' sends no LicenseKey, and answers with a DataSet.
            Dim results() As Object = Me.Invoke("GetAllClientConnectionStrings", New Object() {PassKey, AdminPassKey})
            Return CType(results(0),System.Data.DataSet)
        End Function

        Public Overloads Sub GetAllClientConnectionStringsAsync(ByVal PassKey As String, ByVal AdminPassKey As String)
            Me.GetAllClientConnectionStringsAsync(PassKey, AdminPassKey, Nothing)
        End Sub

        Public Overloads Sub GetAllClientConnectionStringsAsync(ByVal PassKey As String, ByVal AdminPassKey As String, ByVal userState As Object)
            If (Me.GetAllClientConnectionStringsOperationCompleted Is Nothing) Then
                Me.GetAllClientConnectionStringsOperationCompleted = AddressOf Me.OnGetAllClientConnectionStringsOperationCompleted
            End If
            ' The array order PassKey, AdminPassKey must match the parameter order, because the
            ' wrapped request names each element after the parameter in the same position.
            Me.InvokeAsync("GetAllClientConnectionStrings", New Object() {PassKey, AdminPassKey}, Me.GetAllClientConnectionStringsOperationCompleted, userState)
        End Sub

        Private Sub OnGetAllClientConnectionStringsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllClientConnectionStringsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllClientConnectionStringsCompleted(Me, New GetAllClientConnectionStringsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/GetDataSet", RequestNamespace:="http://service.example/", ResponseNamespace:="http://service.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetDataSet(ByVal LicenseKey As String, ByVal PassKey As String, ByVal SQLSelectStatement As String) As System.Data.DataSet
            ' The SQL text is sent as one string element, serialized as XML text. Whatever runs it
            ' happens on the service; this proxy only carries the string and the resulting
            ' DataSet.
            Dim results() As Object = Me.Invoke("GetDataSet", New Object() {LicenseKey, PassKey, SQLSelectStatement})
            Return CType(results(0),System.Data.DataSet)
        End Function

        Public Overloads Sub GetDataSetAsync(ByVal LicenseKey As String, ByVal PassKey As String, ByVal SQLSelectStatement As String)
            ' Forwards all three strings with Nothing state to the four-argument overload, like
            ' the shorter overloads of the other operations.
            Me.GetDataSetAsync(LicenseKey, PassKey, SQLSelectStatement, Nothing)
        End Sub

        Public Overloads Sub GetDataSetAsync(ByVal LicenseKey As String, ByVal PassKey As String, ByVal SQLSelectStatement As String, ByVal userState As Object)
            If (Me.GetDataSetOperationCompleted Is Nothing) Then
                Me.GetDataSetOperationCompleted = AddressOf Me.OnGetDataSetOperationCompleted
            End If
            Me.InvokeAsync("GetDataSet", New Object() {LicenseKey, PassKey, SQLSelectStatement}, Me.GetDataSetOperationCompleted, userState)
        End Sub

        Private Sub OnGetDataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDataSetCompletedEvent) Is Nothing) Then
                ' The DataSet in these arguments is raised through the context captured when
                ' GetDataSetAsync started, so a UI handler can bind it to controls without
                ' marshaling to another thread.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDataSetCompleted(Me, New GetDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/Encrypt", RequestNamespace:="http://service.example/", ResponseNamespace:="http://service.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function Encrypt(ByVal PassKey As String, ByVal TextToEncrypt As String) As String
            ' The transformation runs on the service. This method only sends PassKey and the text
            ' and returns the service's string, so the result depends entirely on the remote side.
            Dim results() As Object = Me.Invoke("Encrypt", New Object() {PassKey, TextToEncrypt})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub EncryptAsync(ByVal PassKey As String, ByVal TextToEncrypt As String)
            Me.EncryptAsync(PassKey, TextToEncrypt, Nothing)
        End Sub

        Public Overloads Sub EncryptAsync(ByVal PassKey As String, ByVal TextToEncrypt As String, ByVal userState As Object)
            If (Me.EncryptOperationCompleted Is Nothing) Then
                Me.EncryptOperationCompleted = AddressOf Me.OnEncryptOperationCompleted
            End If
            Me.InvokeAsync("Encrypt", New Object() {PassKey, TextToEncrypt}, Me.EncryptOperationCompleted, userState)
        End Sub

        Private Sub OnEncryptOperationCompleted(ByVal arg As Object)
            If (Not (Me.EncryptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EncryptCompleted(Me, New EncryptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/Decrypt", RequestNamespace:="http://service.example/", ResponseNamespace:="http://service.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function Decrypt(ByVal PassKey As String, ByVal TextToDecrypt As String) As String
            ' Uses the same argument order as Encrypt, PassKey first. Passing Encrypt's output
            ' here is a second round trip, not a local operation.
            Dim results() As Object = Me.Invoke("Decrypt", New Object() {PassKey, TextToDecrypt})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub DecryptAsync(ByVal PassKey As String, ByVal TextToDecrypt As String)
            Me.DecryptAsync(PassKey, TextToDecrypt, Nothing)
        End Sub

        Public Overloads Sub DecryptAsync(ByVal PassKey As String, ByVal TextToDecrypt As String, ByVal userState As Object)
            If (Me.DecryptOperationCompleted Is Nothing) Then
                Me.DecryptOperationCompleted = AddressOf Me.OnDecryptOperationCompleted
            End If
            Me.InvokeAsync("Decrypt", New Object() {PassKey, TextToDecrypt}, Me.DecryptOperationCompleted, userState)
        End Sub

        Private Sub OnDecryptOperationCompleted(ByVal arg As Object)
            If (Not (Me.DecryptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DecryptCompleted(Me, New DecryptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/GetWelraNoProfileID", RequestNamespace:="http://service.example/", ResponseNamespace:="http://service.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetWelraNoProfileID(ByVal LicenseKey As String, ByVal PassKey As String) As Integer
            Dim results() As Object = Me.Invoke("GetWelraNoProfileID", New Object() {LicenseKey, PassKey})
            ' Unboxed to Integer in the same way as GetUserLicenses, so a Nothing result reads as
            ' 0.
            Return CType(results(0),Integer)
        End Function

        Public Overloads Sub GetWelraNoProfileIDAsync(ByVal LicenseKey As String, ByVal PassKey As String)
            Me.GetWelraNoProfileIDAsync(LicenseKey, PassKey, Nothing)
        End Sub

        Public Overloads Sub GetWelraNoProfileIDAsync(ByVal LicenseKey As String, ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetWelraNoProfileIDOperationCompleted Is Nothing) Then
                Me.GetWelraNoProfileIDOperationCompleted = AddressOf Me.OnGetWelraNoProfileIDOperationCompleted
            End If
            Me.InvokeAsync("GetWelraNoProfileID", New Object() {LicenseKey, PassKey}, Me.GetWelraNoProfileIDOperationCompleted, userState)
        End Sub

        Private Sub OnGetWelraNoProfileIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetWelraNoProfileIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetWelraNoProfileIDCompleted(Me, New GetWelraNoProfileIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Passes the same userState object that was given to an Async method; the base class
            ' uses it to find which pending call to cancel.
            MyBase.CancelAsync(userState)
        End Sub

        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or empty input returns False before any parsing, so an unset URL causes no
            ' exception in the constructor or the Url setter.
            If ((url Is Nothing) _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Any other string must be an absolute URI. System.Uri throws UriFormatException for a
            ' relative path or malformed text, and that exception reaches the constructor or the
            ' Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port comes from the parsed URI, so a URL with no explicit port uses the scheme
            ' default, 80 for http or 443 for https. Both are below 1024 and so never count as
            ' local.
            If ((wsUri.Port >= 1024) _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

End Namespace
