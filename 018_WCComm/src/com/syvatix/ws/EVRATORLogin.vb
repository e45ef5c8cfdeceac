' Wraps a remote SOAP web service so callers can run its operations as ordinary methods, sending
' license-key and pass-key strings and getting back strings, Booleans or DataSets. Every operation
' comes in three forms that share one set of metadata: a blocking method built on Invoke, a
' Begin/End pair on BeginInvoke and EndInvoke, and event-based Async overloads whose private
' completion handler raises a matching Completed event. Instances keep only the endpoint address,
' the credential setting, one completion delegate per operation, and a flag saying whether the
' caller set UseDefaultCredentials; the Url setter reads that flag when the endpoint moves away
' from a localhost address.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.syvatix.ws
    
    ''' <summary>
    ''' The binding attribute names the WSDL binding and the target namespace that the SOAP actions
    ''' and wrapper element namespaces on the methods below belong to. DebuggerStepThrough makes the
    ''' debugger step over these members instead of into them. The designer category keeps the class
    ''' opening in the code editor rather than on a component designer surface.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="EVRATORLoginSoap", [Namespace]:="http://syvatix.com/")>  _
    Public Class EVRATORLogin
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these delegate fields holds the completion callback for one operation's
        ''' event-based form. The base class calls it with the InvokeCompletedEventArgs of the
        ''' finished call. Only that operation's Async overload reads or assigns the field, and a
        ''' field still Nothing simply means that form has not been used yet on this instance.
        ''' </summary>
        Private GetConfigFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetConfigDatasetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSyvaTixLoginFormURLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSyvaTixLoginFormURL2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSyvaTixCompressedEXEURLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSyvaTixCompressedEXEURL2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSyvaTixVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSyvaTixVersion2OperationCompleted As System.Threading.SendOrPostCallback
        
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
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials counts as chosen by the caller. It is False only
        ''' when the constructor found a localhost endpoint and turned default credentials on by
        ''' itself; any later assignment through the shadowed UseDefaultCredentials setter makes it
        ''' True. The Url setter reads it, so that credentials the class switched on can be switched
        ''' off again while a caller's own choice is left alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Points the client at its fixed endpoint, then records whether default credentials were
        ''' the class's choice or are left to the caller. The assignment goes through the shadowed
        ''' Url property, so its setter logic runs even here, and the flag is set in both branches,
        ''' which fixes the state the Url setter depends on afterwards.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = "https://wcws.syvatix.com/WC_Login/EVRATORLogin.asmx"
            ' For the built-in endpoint the host is not localhost, so IsLocalFileSystemWebService
            ' returns False and the Else branch runs; the first branch is taken only when the
            ' address assigned just above is a localhost one on port 1024 or higher.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed setter, which as a side effect also sets the flag
                ' to True.
                Me.UseDefaultCredentials = true
                ' Must stay after the assignment above: the shadowed setter has just set the flag
                ' to True, and putting it back to False marks the credentials as the class's own
                ' choice, which is what lets a later move to a non-local Url clear them.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A remote endpoint leaves UseDefaultCredentials unchanged and marks the setting
                ' as the caller's, so for an instance built this way the Url setter never clears
                ' credentials, because nothing after construction sets the flag back to False.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Hides the base Url so that changing the endpoint can also undo default credentials the
        ''' class switched on by itself. Shadows does not override, so code holding this object
        ''' through a SoapHttpClientProtocol reference calls the base property directly and skips
        ''' this rule.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three tests must pass: the address being replaced is a localhost one on port
                ' 1024 or above, the caller never assigned UseDefaultCredentials, and the new
                ' address is not local. Example: moving from localhost port 8080 to a remote https
                ' host on port 443 clears credentials; moving from localhost 8080 to localhost
                ' 9090 keeps them. AndAlso short-circuits, so value is parsed only when the first
                ' two tests pass, and a malformed value then throws UriFormatException before
                ' MyBase.Url changes.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly rather than the shadowed one, so the flag
                    ' stays False; going through Me.UseDefaultCredentials would mark the setting
                    ' as the caller's and stop later Url changes from clearing it.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored only after the check, because the check has to look at
                ' the address being replaced, not the incoming one.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Hides the base property so that every assignment made through this class, including the
        ''' one in the constructor, also records that credentials were chosen explicitly. Reading it
        ''' just returns the base value.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once True, the flag is never reset after construction, so after any caller
                ' assignment the Url setter leaves credentials as they are.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event is raised by the matching private completion handler when an
        ''' event-based call finishes, on the synchronization context that was current when the
        ''' Async method started, such as the UI thread of a forms application. Handlers get an args
        ''' object built from the call's results, error, cancelled flag and user state; the blocking
        ''' and Begin/End forms raise no events.
        ''' </summary>
        Public Event GetConfigFileCompleted As GetConfigFileCompletedEventHandler
        
        Public Event GetConfigDatasetCompleted As GetConfigDatasetCompletedEventHandler
        
        Public Event GetSyvaTixLoginFormURLCompleted As GetSyvaTixLoginFormURLCompletedEventHandler
        
        Public Event GetSyvaTixLoginFormURL2Completed As GetSyvaTixLoginFormURL2CompletedEventHandler
        
        Public Event GetSyvaTixCompressedEXEURLCompleted As GetSyvaTixCompressedEXEURLCompletedEventHandler
        
        Public Event GetSyvaTixCompressedEXEURL2Completed As GetSyvaTixCompressedEXEURL2CompletedEventHandler
        
        Public Event GetSyvaTixVersionCompleted As GetSyvaTixVersionCompletedEventHandler
        
        Public Event GetSyvaTixVersion2Completed As GetSyvaTixVersion2CompletedEventHandler
        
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
        
        ''' <summary>
        ''' The attribute supplies the SOAPAction header and the namespace of the request and
        ''' response wrapper elements. Literal use with the Wrapped style means the body holds one
        ''' element named after the operation, with one child per parameter named LicenseKey and
        ''' PassKey after this method's parameters, so renaming a parameter changes what the server
        ''' receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://syvatix.com/GetConfigFile", RequestNamespace:="http://syvatix.com/", ResponseNamespace:="http://syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetConfigFile(ByVal LicenseKey As String, ByVal PassKey As String) As String
            ' Invoke finds this method's metadata by the name string, serializes the array into
            ' the request in order, posts it to Url and blocks until the reply arrives. The string
            ' must equal this method's name and the array must follow its parameter order; a
            ' server fault comes back as a SoapException and a network failure as a WebException.
            Dim results() As Object = Me.Invoke("GetConfigFile", New Object() {LicenseKey, PassKey})
            ' The reply's return value is element 0, since the operation has no ByRef parameters.
            ' Under Option Strict Off the cast is checked at run time, and a Nothing element stays
            ' Nothing as a String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The name passed is the blocking method's, not
        ''' this one's, because the operation metadata is stored under that name. The IAsyncResult
        ''' returned must go to EndGetConfigFile, and callback runs when the reply arrives, not
        ''' necessarily on the calling thread.
        ''' </summary>
        Public Function BeginGetConfigFile(ByVal LicenseKey As String, ByVal PassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetConfigFile", New Object() {LicenseKey, PassKey}, callback, asyncState)
        End Function
        
        Public Function EndGetConfigFile(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call has not finished and rethrows any error the request
            ' ended with, so failures of the Begin form surface here rather than in
            ' BeginGetConfigFile.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state, so a Completed handler cannot tell this call apart
        ''' from other calls started through this overload.
        ''' </summary>
        Public Overloads Sub GetConfigFileAsync(ByVal LicenseKey As String, ByVal PassKey As String)
            Me.GetConfigFileAsync(LicenseKey, PassKey, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the request and returns at once; the user state comes back unchanged in the
        ''' Completed args and is the value CancelAsync uses to pick out this call.
        ''' </summary>
        Public Overloads Sub GetConfigFileAsync(ByVal LicenseKey As String, ByVal PassKey As String, ByVal userState As Object)
            ' The Is Nothing test means the delegate is built once per client and then reused by
            ' every later call of this form.
            If (Me.GetConfigFileOperationCompleted Is Nothing) Then
                Me.GetConfigFileOperationCompleted = AddressOf Me.OnGetConfigFileOperationCompleted
            End If
            ' InvokeAsync captures the current synchronization context and returns before the
            ' reply is in; the delegate passed here is what the base class calls on completion, so
            ' passing another callback would bypass the GetConfigFileCompleted event.
            Me.InvokeAsync("GetConfigFile", New Object() {LicenseKey, PassKey}, Me.GetConfigFileOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the base class finishes the call. Results carries the reply values, Error is
        ''' set when the request failed and Cancelled when CancelAsync stopped it; all four values
        ''' go into the typed args the event publishes.
        ''' </summary>
        Private Sub OnGetConfigFileOperationCompleted(ByVal arg As Object)
            ' GetConfigFileCompletedEvent is the hidden backing field Visual Basic creates for the
            ' event; testing it skips building the args object when no handler is attached.
            If (Not (Me.GetConfigFileCompletedEvent) Is Nothing) Then
                ' The base class hands an InvokeCompletedEventArgs in as arg, which this cast
                ' depends on; any other type would raise InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Me is passed as sender, so one handler attached to several client instances can
                ' tell which of them finished.
                RaiseEvent GetConfigFileCompleted(Me, New GetConfigFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request shape as the string config call, with the two keys in the same order, but
        ''' the reply element is read back by the XML serializer into a DataSet, schema and rows
        ''' together.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://syvatix.com/GetConfigDataset", RequestNamespace:="http://syvatix.com/", ResponseNamespace:="http://syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetConfigDataset(ByVal LicenseKey As String, ByVal PassKey As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GetConfigDataset", New Object() {LicenseKey, PassKey})
            ' A Nothing reply stays Nothing after the cast, so callers reading tables from the
            ' result need to test for it first.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetConfigDataset(ByVal LicenseKey As String, ByVal PassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' As with the string variant, BeginInvoke receives the blocking method's name, and the
            ' LicenseKey then PassKey order is fixed by that method's signature.
            Return Me.BeginInvoke("GetConfigDataset", New Object() {LicenseKey, PassKey}, callback, asyncState)
        End Function
        
        Public Function EndGetConfigDataset(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The DataSet is already rebuilt from the reply when EndInvoke returns; the cast only
            ' changes the static type of element 0.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetConfigDatasetAsync(ByVal LicenseKey As String, ByVal PassKey As String)
            Me.GetConfigDatasetAsync(LicenseKey, PassKey, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses its own completion delegate, separate from the string config call's, so the two
        ''' config requests can run side by side and raise separate events.
        ''' </summary>
        Public Overloads Sub GetConfigDatasetAsync(ByVal LicenseKey As String, ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetConfigDatasetOperationCompleted Is Nothing) Then
                Me.GetConfigDatasetOperationCompleted = AddressOf Me.OnGetConfigDatasetOperationCompleted
            End If
            Me.InvokeAsync("GetConfigDataset", New Object() {LicenseKey, PassKey}, Me.GetConfigDatasetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same shape as the other handlers; the DataSet reaches GetConfigDatasetCompletedEventArgs
        ''' still inside the Results array.
        ''' </summary>
        Private Sub OnGetConfigDatasetOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetConfigDatasetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetConfigDatasetCompleted(Me, New GetConfigDatasetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only PassKey, so the request wrapper carries a single child element and, unlike
        ''' the config calls, no license key is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://syvatix.com/GetSyvaTixLoginFormURL", RequestNamespace:="http://syvatix.com/", ResponseNamespace:="http://syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSyvaTixLoginFormURL(ByVal PassKey As String) As String
            Dim results() As Object = Me.Invoke("GetSyvaTixLoginFormURL", New Object() {PassKey})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetSyvaTixLoginFormURL(ByVal PassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSyvaTixLoginFormURL", New Object() {PassKey}, callback, asyncState)
        End Function
        
        Public Function EndGetSyvaTixLoginFormURL(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Must be given the IAsyncResult returned by this operation's own Begin method; the
            ' reply string is read back as element 0.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetSyvaTixLoginFormURLAsync(ByVal PassKey As String)
            Me.GetSyvaTixLoginFormURLAsync(PassKey, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reuses a delegate kept apart from the numbered variant's field, so a completion raises
        ''' only this operation's event.
        ''' </summary>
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
        
        ''' <summary>
        ''' GetSyvaTixLoginFormURL2 has its own SOAP action and is a separate server operation from
        ''' GetSyvaTixLoginFormURL, not an overload of it. Each form must keep using its own action
        ''' string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://syvatix.com/GetSyvaTixLoginFormURL2", RequestNamespace:="http://syvatix.com/", ResponseNamespace:="http://syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSyvaTixLoginFormURL2(ByVal PassKey As String) As String
            ' Sends the same one-element body as the unnumbered call; the server tells the two
            ' apart by action and wrapper element name, not by the argument.
            Dim results() As Object = Me.Invoke("GetSyvaTixLoginFormURL2", New Object() {PassKey})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetSyvaTixLoginFormURL2(ByVal PassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSyvaTixLoginFormURL2", New Object() {PassKey}, callback, asyncState)
        End Function
        
        Public Function EndGetSyvaTixLoginFormURL2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetSyvaTixLoginFormURL2Async(ByVal PassKey As String)
            Me.GetSyvaTixLoginFormURL2Async(PassKey, Nothing)
        End Sub
        
        ''' <summary>
        ''' Its completion field and event are separate from the unnumbered call's, so handlers
        ''' attached to one never see replies from the other.
        ''' </summary>
        Public Overloads Sub GetSyvaTixLoginFormURL2Async(ByVal PassKey As String, ByVal userState As Object)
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
        
        ''' <summary>
        ''' One-parameter call returning a string; the reply is passed back as received, with no
        ''' parsing or checking of the address on the client.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://syvatix.com/GetSyvaTixCompressedEXEURL", RequestNamespace:="http://syvatix.com/", ResponseNamespace:="http://syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSyvaTixCompressedEXEURL(ByVal PassKey As String) As String
            Dim results() As Object = Me.Invoke("GetSyvaTixCompressedEXEURL", New Object() {PassKey})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetSyvaTixCompressedEXEURL(ByVal PassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSyvaTixCompressedEXEURL", New Object() {PassKey}, callback, asyncState)
        End Function
        
        Public Function EndGetSyvaTixCompressedEXEURL(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetSyvaTixCompressedEXEURLAsync(ByVal PassKey As String)
            Me.GetSyvaTixCompressedEXEURLAsync(PassKey, Nothing)
        End Sub
        
        ''' <summary>
        ''' Like the other event-based starters it returns immediately; the string arrives later
        ''' through the Completed event, not as a return value.
        ''' </summary>
        Public Overloads Sub GetSyvaTixCompressedEXEURLAsync(ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetSyvaTixCompressedEXEURLOperationCompleted Is Nothing) Then
                Me.GetSyvaTixCompressedEXEURLOperationCompleted = AddressOf Me.OnGetSyvaTixCompressedEXEURLOperationCompleted
            End If
            Me.InvokeAsync("GetSyvaTixCompressedEXEURL", New Object() {PassKey}, Me.GetSyvaTixCompressedEXEURLOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSyvaTixCompressedEXEURLOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSyvaTixCompressedEXEURLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSyvaTixCompressedEXEURLCompleted(Me, New GetSyvaTixCompressedEXEURLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Distinct action and wrapper name from the unnumbered form just above; on the client the
        ''' two share only the endpoint and credential settings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://syvatix.com/GetSyvaTixCompressedEXEURL2", RequestNamespace:="http://syvatix.com/", ResponseNamespace:="http://syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSyvaTixCompressedEXEURL2(ByVal PassKey As String) As String
            Dim results() As Object = Me.Invoke("GetSyvaTixCompressedEXEURL2", New Object() {PassKey})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetSyvaTixCompressedEXEURL2(ByVal PassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSyvaTixCompressedEXEURL2", New Object() {PassKey}, callback, asyncState)
        End Function
        
        Public Function EndGetSyvaTixCompressedEXEURL2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetSyvaTixCompressedEXEURL2Async(ByVal PassKey As String)
            Me.GetSyvaTixCompressedEXEURL2Async(PassKey, Nothing)
        End Sub
        
        ''' <summary>
        ''' Has its own lazily built delegate and Completed event, independent of the unnumbered
        ''' form's.
        ''' </summary>
        Public Overloads Sub GetSyvaTixCompressedEXEURL2Async(ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetSyvaTixCompressedEXEURL2OperationCompleted Is Nothing) Then
                Me.GetSyvaTixCompressedEXEURL2OperationCompleted = AddressOf Me.OnGetSyvaTixCompressedEXEURL2OperationCompleted
            End If
            Me.InvokeAsync("GetSyvaTixCompressedEXEURL2", New Object() {PassKey}, Me.GetSyvaTixCompressedEXEURL2OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSyvaTixCompressedEXEURL2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSyvaTixCompressedEXEURL2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSyvaTixCompressedEXEURL2Completed(Me, New GetSyvaTixCompressedEXEURL2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns whatever string the server sends; nothing here parses it into a version type, so
        ''' any comparison is left to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://syvatix.com/GetSyvaTixVersion", RequestNamespace:="http://syvatix.com/", ResponseNamespace:="http://syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSyvaTixVersion(ByVal PassKey As String) As String
            Dim results() As Object = Me.Invoke("GetSyvaTixVersion", New Object() {PassKey})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetSyvaTixVersion(ByVal PassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSyvaTixVersion", New Object() {PassKey}, callback, asyncState)
        End Function
        
        Public Function EndGetSyvaTixVersion(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetSyvaTixVersionAsync(ByVal PassKey As String)
            Me.GetSyvaTixVersionAsync(PassKey, Nothing)
        End Sub
        
        Public Overloads Sub GetSyvaTixVersionAsync(ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetSyvaTixVersionOperationCompleted Is Nothing) Then
                Me.GetSyvaTixVersionOperationCompleted = AddressOf Me.OnGetSyvaTixVersionOperationCompleted
            End If
            Me.InvokeAsync("GetSyvaTixVersion", New Object() {PassKey}, Me.GetSyvaTixVersionOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSyvaTixVersionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSyvaTixVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSyvaTixVersionCompleted(Me, New GetSyvaTixVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A separate operation from the unnumbered version call, with its own action, completion
        ''' delegate and event.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://syvatix.com/GetSyvaTixVersion2", RequestNamespace:="http://syvatix.com/", ResponseNamespace:="http://syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSyvaTixVersion2(ByVal PassKey As String) As String
            Dim results() As Object = Me.Invoke("GetSyvaTixVersion2", New Object() {PassKey})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetSyvaTixVersion2(ByVal PassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSyvaTixVersion2", New Object() {PassKey}, callback, asyncState)
        End Function
        
        Public Function EndGetSyvaTixVersion2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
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
        ''' Only fetches a string from the server; nothing in this class downloads from or times the
        ''' address it returns.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://syvatix.com/GetBandwidthTestURL", RequestNamespace:="http://syvatix.com/", ResponseNamespace:="http://syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBandwidthTestURL(ByVal PassKey As String) As String
            Dim results() As Object = Me.Invoke("GetBandwidthTestURL", New Object() {PassKey})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetBandwidthTestURL(ByVal PassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetBandwidthTestURL", New Object() {PassKey}, callback, asyncState)
        End Function
        
        Public Function EndGetBandwidthTestURL(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetBandwidthTestURLAsync(ByVal PassKey As String)
            Me.GetBandwidthTestURLAsync(PassKey, Nothing)
        End Sub
        
        ''' <summary>
        ''' PassKey is the only element in the request array; the user state travels separately and
        ''' is never sent to the server.
        ''' </summary>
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
        
        ''' <summary>
        ''' Most calls from here on take LicenseKey before PassKey, and the array below must keep
        ''' that order, because Invoke maps values onto parameters by position.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://syvatix.com/GetConnectionString", RequestNamespace:="http://syvatix.com/", ResponseNamespace:="http://syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetConnectionString(ByVal LicenseKey As String, ByVal PassKey As String) As String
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
        
        ''' <summary>
        ''' The user state never leaves the client; it is handed back in the Completed args, so any
        ''' object can serve as a correlation token.
        ''' </summary>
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
        
        ''' <summary>
        ''' Same two-key request as the connection-string call; the string reply is returned
        ''' unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://syvatix.com/GetWebRoot", RequestNamespace:="http://syvatix.com/", ResponseNamespace:="http://syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWebRoot(ByVal LicenseKey As String, ByVal PassKey As String) As String
            Dim results() As Object = Me.Invoke("GetWebRoot", New Object() {LicenseKey, PassKey})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetWebRoot(ByVal LicenseKey As String, ByVal PassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetWebRoot", New Object() {LicenseKey, PassKey}, callback, asyncState)
        End Function
        
        Public Function EndGetWebRoot(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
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
        
        ''' <summary>
        ''' Each of these single-value lookups is its own round trip, so a caller needing several
        ''' values makes one request per value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://syvatix.com/GetDatabaseServer", RequestNamespace:="http://syvatix.com/", ResponseNamespace:="http://syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDatabaseServer(ByVal LicenseKey As String, ByVal PassKey As String) As String
            Dim results() As Object = Me.Invoke("GetDatabaseServer", New Object() {LicenseKey, PassKey})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetDatabaseServer(ByVal LicenseKey As String, ByVal PassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDatabaseServer", New Object() {LicenseKey, PassKey}, callback, asyncState)
        End Function
        
        Public Function EndGetDatabaseServer(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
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
        
        ''' <summary>
        ''' Shares its request shape with the server lookup above and differs only in action and
        ''' wrapper element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://syvatix.com/GetInitialCatalog", RequestNamespace:="http://syvatix.com/", ResponseNamespace:="http://syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInitialCatalog(ByVal LicenseKey As String, ByVal PassKey As String) As String
            Dim results() As Object = Me.Invoke("GetInitialCatalog", New Object() {LicenseKey, PassKey})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetInitialCatalog(ByVal LicenseKey As String, ByVal PassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetInitialCatalog", New Object() {LicenseKey, PassKey}, callback, asyncState)
        End Function
        
        Public Function EndGetInitialCatalog(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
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
        
        ''' <summary>
        ''' Two-key request whose string reply is passed back as received.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://syvatix.com/GetPassword", RequestNamespace:="http://syvatix.com/", ResponseNamespace:="http://syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPassword(ByVal LicenseKey As String, ByVal PassKey As String) As String
            Dim results() As Object = Me.Invoke("GetPassword", New Object() {LicenseKey, PassKey})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetPassword(ByVal LicenseKey As String, ByVal PassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPassword", New Object() {LicenseKey, PassKey}, callback, asyncState)
        End Function
        
        Public Function EndGetPassword(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetPasswordAsync(ByVal LicenseKey As String, ByVal PassKey As String)
            Me.GetPasswordAsync(LicenseKey, PassKey, Nothing)
        End Sub
        
        Public Overloads Sub GetPasswordAsync(ByVal LicenseKey As String, ByVal PassKey As String, ByVal userState As Object)
            If (Me.GetPasswordOperationCompleted Is Nothing) Then
                Me.GetPasswordOperationCompleted = AddressOf Me.OnGetPasswordOperationCompleted
            End If
            Me.InvokeAsync("GetPassword", New Object() {LicenseKey, PassKey}, Me.GetPasswordOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPasswordOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPasswordCompleted(Me, New GetPasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Boolean reply; the serializer turns the XML value into a Boolean before the CType below,
        ''' which then only unboxes it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://syvatix.com/IsLegacyClient", RequestNamespace:="http://syvatix.com/", ResponseNamespace:="http://syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsLegacyClient(ByVal LicenseKey As String, ByVal PassKey As String) As Boolean
            Dim results() As Object = Me.Invoke("IsLegacyClient", New Object() {LicenseKey, PassKey})
            ' If element 0 were Nothing, CType would yield False rather than throw.
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginIsLegacyClient(ByVal LicenseKey As String, ByVal PassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IsLegacyClient", New Object() {LicenseKey, PassKey}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Request failures are rethrown by EndInvoke before the cast rather than being reported as
        ''' False.
        ''' </summary>
        Public Function EndIsLegacyClient(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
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
                ' The Boolean stays boxed inside Results when passed on;
                ' IsLegacyClientCompletedEventArgs decides how it is exposed.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IsLegacyClientCompleted(Me, New IsLegacyClientCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same keys and Boolean reply as the plain check; which case is tested is chosen by the
        ''' server from the action and wrapper name alone.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://syvatix.com/IsLegacyClientWithDirectory", RequestNamespace:="http://syvatix.com/", ResponseNamespace:="http://syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsLegacyClientWithDirectory(ByVal LicenseKey As String, ByVal PassKey As String) As Boolean
            Dim results() As Object = Me.Invoke("IsLegacyClientWithDirectory", New Object() {LicenseKey, PassKey})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginIsLegacyClientWithDirectory(ByVal LicenseKey As String, ByVal PassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IsLegacyClientWithDirectory", New Object() {LicenseKey, PassKey}, callback, asyncState)
        End Function
        
        Public Function EndIsLegacyClientWithDirectory(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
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
        
        ''' <summary>
        ''' Another Boolean check with identical request shape; only the action and wrapper name set
        ''' it apart from its siblings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://syvatix.com/IsLegacyClientWithCalendar", RequestNamespace:="http://syvatix.com/", ResponseNamespace:="http://syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsLegacyClientWithCalendar(ByVal LicenseKey As String, ByVal PassKey As String) As Boolean
            Dim results() As Object = Me.Invoke("IsLegacyClientWithCalendar", New Object() {LicenseKey, PassKey})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginIsLegacyClientWithCalendar(ByVal LicenseKey As String, ByVal PassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IsLegacyClientWithCalendar", New Object() {LicenseKey, PassKey}, callback, asyncState)
        End Function
        
        Public Function EndIsLegacyClientWithCalendar(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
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
        
        ''' <summary>
        ''' As with the other Boolean checks, the Begin/End pair yields the Boolean from
        ''' EndIsLegacyClientWithENews, while the event form delivers it through args built from
        ''' Results.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://syvatix.com/IsLegacyClientWithENews", RequestNamespace:="http://syvatix.com/", ResponseNamespace:="http://syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsLegacyClientWithENews(ByVal LicenseKey As String, ByVal PassKey As String) As Boolean
            Dim results() As Object = Me.Invoke("IsLegacyClientWithENews", New Object() {LicenseKey, PassKey})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginIsLegacyClientWithENews(ByVal LicenseKey As String, ByVal PassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IsLegacyClientWithENews", New Object() {LicenseKey, PassKey}, callback, asyncState)
        End Function
        
        Public Function EndIsLegacyClientWithENews(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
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
        
        ''' <summary>
        ''' Two-key request whose string reply is returned unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://syvatix.com/GetUsername", RequestNamespace:="http://syvatix.com/", ResponseNamespace:="http://syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUsername(ByVal LicenseKey As String, ByVal PassKey As String) As String
            Dim results() As Object = Me.Invoke("GetUsername", New Object() {LicenseKey, PassKey})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetUsername(ByVal LicenseKey As String, ByVal PassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetUsername", New Object() {LicenseKey, PassKey}, callback, asyncState)
        End Function
        
        Public Function EndGetUsername(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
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
        
        ''' <summary>
        ''' Unlike the neighbouring calls it takes two pass keys and no license key, PassKey first
        ''' and AdminPassKey second; swapping the array entries would send each value under the
        ''' other's element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://syvatix.com/GetAllClientConnectionStrings", RequestNamespace:="http://syvatix.com/", ResponseNamespace:="http://syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllClientConnectionStrings(ByVal PassKey As String, ByVal AdminPassKey As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GetAllClientConnectionStrings", New Object() {PassKey, AdminPassKey})
            ' The reply is a DataSet; a Nothing reply remains Nothing after the cast.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetAllClientConnectionStrings(ByVal PassKey As String, ByVal AdminPassKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAllClientConnectionStrings", New Object() {PassKey, AdminPassKey}, callback, asyncState)
        End Function
        
        Public Function EndGetAllClientConnectionStrings(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetAllClientConnectionStringsAsync(ByVal PassKey As String, ByVal AdminPassKey As String)
            Me.GetAllClientConnectionStringsAsync(PassKey, AdminPassKey, Nothing)
        End Sub
        
        ''' <summary>
        ''' The event-based form keeps the same PassKey, AdminPassKey order as the blocking and
        ''' Begin forms.
        ''' </summary>
        Public Overloads Sub GetAllClientConnectionStringsAsync(ByVal PassKey As String, ByVal AdminPassKey As String, ByVal userState As Object)
            If (Me.GetAllClientConnectionStringsOperationCompleted Is Nothing) Then
                Me.GetAllClientConnectionStringsOperationCompleted = AddressOf Me.OnGetAllClientConnectionStringsOperationCompleted
            End If
            Me.InvokeAsync("GetAllClientConnectionStrings", New Object() {PassKey, AdminPassKey}, Me.GetAllClientConnectionStringsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllClientConnectionStringsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllClientConnectionStringsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllClientConnectionStringsCompleted(Me, New GetAllClientConnectionStringsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends three elements in this order: LicenseKey, PassKey, SQLSelectStatement. The
        ''' statement text travels to the server as a plain string element and nothing in this class
        ''' inspects or changes it; the server's answer comes back as a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://syvatix.com/GetDataSet", RequestNamespace:="http://syvatix.com/", ResponseNamespace:="http://syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDataSet(ByVal LicenseKey As String, ByVal PassKey As String, ByVal SQLSelectStatement As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GetDataSet", New Object() {LicenseKey, PassKey, SQLSelectStatement})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetDataSet(ByVal LicenseKey As String, ByVal PassKey As String, ByVal SQLSelectStatement As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDataSet", New Object() {LicenseKey, PassKey, SQLSelectStatement}, callback, asyncState)
        End Function
        
        Public Function EndGetDataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetDataSetAsync(ByVal LicenseKey As String, ByVal PassKey As String, ByVal SQLSelectStatement As String)
            Me.GetDataSetAsync(LicenseKey, PassKey, SQLSelectStatement, Nothing)
        End Sub
        
        ''' <summary>
        ''' The three-element array must match the order used by the blocking and Begin forms, since
        ''' all three share the same operation metadata.
        ''' </summary>
        Public Overloads Sub GetDataSetAsync(ByVal LicenseKey As String, ByVal PassKey As String, ByVal SQLSelectStatement As String, ByVal userState As Object)
            If (Me.GetDataSetOperationCompleted Is Nothing) Then
                Me.GetDataSetOperationCompleted = AddressOf Me.OnGetDataSetOperationCompleted
            End If
            Me.InvokeAsync("GetDataSet", New Object() {LicenseKey, PassKey, SQLSelectStatement}, Me.GetDataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Results holds the DataSet read from the reply and goes to GetDataSetCompletedEventArgs
        ''' along with the error, cancel flag and user state.
        ''' </summary>
        Private Sub OnGetDataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDataSetCompleted(Me, New GetDataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' No cryptography runs in this class: TextToEncrypt is placed in the request body after
        ''' PassKey, and the transformed text comes back as the reply string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://syvatix.com/Encrypt", RequestNamespace:="http://syvatix.com/", ResponseNamespace:="http://syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Encrypt(ByVal PassKey As String, ByVal TextToEncrypt As String) As String
            Dim results() As Object = Me.Invoke("Encrypt", New Object() {PassKey, TextToEncrypt})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginEncrypt(ByVal PassKey As String, ByVal TextToEncrypt As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Encrypt", New Object() {PassKey, TextToEncrypt}, callback, asyncState)
        End Function
        
        Public Function EndEncrypt(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub EncryptAsync(ByVal PassKey As String, ByVal TextToEncrypt As String)
            Me.EncryptAsync(PassKey, TextToEncrypt, Nothing)
        End Sub
        
        Public Overloads Sub EncryptAsync(ByVal PassKey As String, ByVal TextToEncrypt As String, ByVal userState As Object)
            If (Me.EncryptOperationCompleted Is Nothing) Then
                Me.EncryptOperationCompleted = AddressOf Me.OnEncryptOperationCompleted
            End If
            ' Key and text are written into the request only when InvokeAsync serializes it; the
            ' user state stays on the client.
            Me.InvokeAsync("Encrypt", New Object() {PassKey, TextToEncrypt}, Me.EncryptOperationCompleted, userState)
        End Sub
        
        Private Sub OnEncryptOperationCompleted(ByVal arg As Object)
            If (Not (Me.EncryptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EncryptCompleted(Me, New EncryptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Mirrors the encrypt call in request shape, PassKey then TextToDecrypt; the server
        ''' performs the transformation and the client returns its string reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://syvatix.com/Decrypt", RequestNamespace:="http://syvatix.com/", ResponseNamespace:="http://syvatix.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Decrypt(ByVal PassKey As String, ByVal TextToDecrypt As String) As String
            Dim results() As Object = Me.Invoke("Decrypt", New Object() {PassKey, TextToDecrypt})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginDecrypt(ByVal PassKey As String, ByVal TextToDecrypt As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Decrypt", New Object() {PassKey, TextToDecrypt}, callback, asyncState)
        End Function
        
        Public Function EndDecrypt(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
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
        
        ''' <summary>
        ''' Hands straight to the base class, which stops the pending event-based call started with
        ''' this userState and completes it with Cancelled set. Calls made through the blocking or
        ''' Begin/End forms are not affected. Shadows hides rather than overrides, so calls through
        ''' a base-typed reference reach the base method directly with the same effect.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an address counts as a local endpoint: the host must read localhost in
        ''' any letter case and the port must be 1024 or higher. Examples: localhost on port 8080
        ''' gives True; localhost with no port in an http address uses 80 and gives False; a numeric
        ''' loopback address gives False, because only the host name is compared.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing address returns False without reaching the Uri constructor, which would
            ' otherwise throw ArgumentNullException.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri needs an absolute address; a relative or malformed string throws
            ' UriFormatException here, which propagates out of the Url setter or the constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Uri.Port fills in the scheme's default when no port is written, 80 for http and 443
            ' for https, so an http or https address passes only with an explicit port of 1024 or
            ' above.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
