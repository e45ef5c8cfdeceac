' Wraps a remote SOAP fax service in a client class derived from SoapHttpClientProtocol, so each
' call is serialized to XML and posted over HTTP to the address held in Url. Each of the sixteen
' remote operations comes in three forms: a blocking method built on Invoke, a Begin/End pair
' built on BeginInvoke and EndInvoke, and an event-based Async method whose completion handler
' wraps the InvokeCompletedEventArgs in a typed argument and raises the matching Completed event.
' In every form the reply arrives as an object array: element 0 is the return value, and later
' elements are the ByRef outputs in declaration order. Url and UseDefaultCredentials share a flag
' that records whether the credential choice was explicit, so defaults applied for a local
' endpoint are dropped when the client moves elsewhere. The upload operations form a sequence:
' StartFileUpload returns a session string, and UploadFileChunk and CancelFileUpload take it.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsinterfax
    
    ''' <summary>
    ''' The attributes bind the class to the SOAP binding named InterFaxSoap in the service
    ''' namespace. They also make the debugger step over its members instead of into them, and make
    ''' designers open the file as code rather than as a visual surface. Every operation below
    ''' inherits the binding, so its action URI and namespaces must agree with that binding for the
    ''' server to accept the messages.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="InterFaxSoap", [Namespace]:="http://www.interfax.cc")>  _
    Public Class InterFax
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these SendOrPostCallback fields caches the delegate to one operation's private
        ''' completion handler. A field stays Nothing until the first Async call of its operation,
        ''' which creates the delegate once. Later calls reuse it, so repeated Async calls allocate
        ''' no new delegate.
        ''' </summary>
        Private SendCharFaxOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendfaxOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendfaxExOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendfaxEx_2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReSendFaxOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FaxStatusExOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FaxQueryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FaxStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FaxStatusXMLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFaxImageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSupportedFileTypesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsSupportedFileTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private HideFaxOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StartFileUploadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UploadFileChunkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CancelFileUploadOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Becomes True once the credential choice counts as deliberate: the UseDefaultCredentials
        ''' setter sets it, and so does the constructor when the starting Url is not a local
        ''' high-port address. Only while it is False does the Url setter turn default credentials
        ''' off on a move from a local address to a non-local one.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Assigns the default endpoint through the shadowed Url property, then decides how
        ''' credentials start out. The built-in address uses https with no explicit port, so its
        ''' port is 443, which is below 1024. IsLocalFileSystemWebService therefore returns False,
        ''' the Else branch runs, and the credential choice counts as explicit while
        ''' UseDefaultCredentials keeps the base-class value.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowed setter, which tests the base Url value
            ' held before this assignment. Only after that test does the new address replace it.
            Me.Url = "https://ws.interfax.net/dfs.asmx"
            ' Only a localhost address on port 1024 or higher counts as local here. For such an
            ' address the process's default network credentials are sent automatically.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Leaving the flag False marks the True above as an automatic default rather than
                ' a caller's choice, so a later Url change to a remote host can undo it.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any non-local start address the credential setting is frozen: the Url setter
                ' will never change UseDefaultCredentials for this instance unless the caller does
                ' so.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the endpoint can also reset credentials. Shadows
        ''' hides the base member rather than overriding it, so code that holds this object in a
        ''' variable typed as a base class sets the base Url directly and skips this logic.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the old address was local, nobody set
                ' UseDefaultCredentials explicitly, and the new address is not local. For example,
                ' a move from localhost on port 8080 to a host elsewhere turns default credentials
                ' off. A move from localhost port 8080 to localhost port 9000 leaves them on.
                ' AndAlso short-circuits, so the new value is parsed only when the first two tests
                ' pass.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false))) Then
                    ' Writes the base property directly so the explicit flag stays False. Going
                    ' through Me.UseDefaultCredentials would mark the choice as explicit and stop
                    ' later Url changes from adjusting it.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored only after the check, because the check has to compare
                ' the old base Url with the incoming value.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment, True or False, is remembered as
        ''' explicit; after that the Url setter no longer touches credentials. As with Url, an
        ''' assignment through a base-class reference bypasses this and leaves the flag unchanged.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The value is written before the flag is set. The getter always reads straight
                ' from the base class, so there is no second copy to keep in step.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event belongs to one operation and is raised only from that operation's
        ''' Async form, never from the blocking or Begin/End forms. Its arguments carry the results
        ''' array, the error, the cancellation flag and the user state passed to the Async call.
        ''' </summary>
        Public Event SendCharFaxCompleted As SendCharFaxCompletedEventHandler
        
        Public Event SendfaxCompleted As SendfaxCompletedEventHandler
        
        Public Event SendfaxExCompleted As SendfaxExCompletedEventHandler
        
        Public Event SendfaxEx_2Completed As SendfaxEx_2CompletedEventHandler
        
        Public Event ReSendFaxCompleted As ReSendFaxCompletedEventHandler
        
        Public Event FaxStatusExCompleted As FaxStatusExCompletedEventHandler
        
        Public Event FaxQueryCompleted As FaxQueryCompletedEventHandler
        
        Public Event FaxStatusCompleted As FaxStatusCompletedEventHandler
        
        Public Event FaxStatusXMLCompleted As FaxStatusXMLCompletedEventHandler
        
        Public Event GetFaxImageCompleted As GetFaxImageCompletedEventHandler
        
        Public Event GetSupportedFileTypesCompleted As GetSupportedFileTypesCompletedEventHandler
        
        Public Event IsSupportedFileTypeCompleted As IsSupportedFileTypeCompletedEventHandler
        
        Public Event HideFaxCompleted As HideFaxCompletedEventHandler
        
        Public Event StartFileUploadCompleted As StartFileUploadCompletedEventHandler
        
        Public Event UploadFileChunkCompleted As UploadFileChunkCompletedEventHandler
        
        Public Event CancelFileUploadCompleted As CancelFileUploadCompletedEventHandler
        
        ''' <summary>
        ''' The action URI in this attribute becomes the SOAPAction header. Request and response
        ''' elements are qualified by the service namespace, and wrapped literal style places all
        ''' five arguments as children of one element named after the operation. The string passed
        ''' to Invoke must equal this method's own name, because Invoke finds the serialization
        ''' metadata by that name on this class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/SendCharFax", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendCharFax(ByVal Username As String, ByVal Password As String, ByVal FaxNumber As String, ByVal Data As String, ByVal FileType As String) As Long
            ' Blocks until the reply arrives. A SOAP fault from the server surfaces as a
            ' SoapException and a transport failure as a WebException, both thrown to the caller.
            ' The argument array must list values in the same order as the parameters of this
            ' attributed method.
            Dim results() As Object = Me.Invoke("SendCharFax", New Object() {Username, Password, FaxNumber, Data, FileType})
            ' The reply is deserialized from this method's declared signature, so element 0 is
            ' already a boxed Long and CType only unboxes it.
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Starts the same call without blocking and returns at once. The callback, if given, runs
        ''' when the reply is in, and asyncState comes back through the returned IAsyncResult. That
        ''' IAsyncResult must be passed to EndSendCharFax to get the value.
        ''' </summary>
        Public Function BeginSendCharFax(ByVal Username As String, ByVal Password As String, ByVal FaxNumber As String, ByVal Data As String, ByVal FileType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SendCharFax", New Object() {Username, Password, FaxNumber, Data, FileType}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke waits if the call has not finished and rethrows any fault or transport error.
        ''' Errors from the Begin form therefore surface here rather than at BeginSendCharFax.
        ''' </summary>
        Public Function EndSendCharFax(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState. Two calls made this way while both are pending carry no
        ''' state that tells them apart in the Completed handler.
        ''' </summary>
        Public Overloads Sub SendCharFaxAsync(ByVal Username As String, ByVal Password As String, ByVal FaxNumber As String, ByVal Data As String, ByVal FileType As String)
            Me.SendCharFaxAsync(Username, Password, FaxNumber, Data, FileType, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form. The delegate is created on first use and kept in
        ''' SendCharFaxOperationCompleted. InvokeAsync returns at once and later posts that delegate
        ''' through the synchronization context current at this call, so a handler attached on a UI
        ''' thread runs on that thread.
        ''' </summary>
        Public Overloads Sub SendCharFaxAsync(ByVal Username As String, ByVal Password As String, ByVal FaxNumber As String, ByVal Data As String, ByVal FileType As String, ByVal userState As Object)
            If (Me.SendCharFaxOperationCompleted Is Nothing) Then
                Me.SendCharFaxOperationCompleted = AddressOf Me.OnSendCharFaxOperationCompleted
            End If
            ' userState travels with the call and returns in the event arguments. It is also the
            ' key CancelAsync uses to find this call.
            Me.InvokeAsync("SendCharFax", New Object() {Username, Password, FaxNumber, Data, FileType}, Me.SendCharFaxOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the call ends, with arg being the InvokeCompletedEventArgs built by the base
        ''' class. If nothing has subscribed to SendCharFaxCompleted, the result and any error are
        ''' dropped without notice.
        ''' </summary>
        Private Sub OnSendCharFaxOperationCompleted(ByVal arg As Object)
            ' SendCharFaxCompletedEvent is the hidden field Visual Basic declares behind the
            ' SendCharFaxCompleted event. Testing it first avoids building arguments that nobody
            ' would read.
            If (Not (Me.SendCharFaxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState go straight into the typed argument
                ' object. A failed call arrives here with Error set instead of throwing.
                RaiseEvent SendCharFaxCompleted(Me, New SendCharFaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' FileData is sent as base64 text because of the base64Binary element type, which makes
        ''' the payload about four thirds the file size. For example, a 30,000-byte file becomes
        ''' 40,000 characters in the request. The whole array sits in memory and goes out in one
        ''' request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/Sendfax", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Sendfax(ByVal Username As String, ByVal Password As String, ByVal FaxNumber As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileData() As Byte, ByVal FileType As String) As Long
            ' Unlike SendCharFax, which carries its content as a String, this operation puts the
            ' raw byte array into the argument list and leaves the encoding to the serializer.
            Dim results() As Object = Me.Invoke("Sendfax", New Object() {Username, Password, FaxNumber, FileData, FileType})
            ' The Long from element 0 is returned unchanged; this class gives no meaning to its
            ' sign or size.
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Same argument list as Sendfax, with callback and state appended. The Long result is read
        ''' by passing the returned IAsyncResult to EndSendfax.
        ''' </summary>
        Public Function BeginSendfax(ByVal Username As String, ByVal Password As String, ByVal FaxNumber As String, ByVal FileData() As Byte, ByVal FileType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Sendfax", New Object() {Username, Password, FaxNumber, FileData, FileType}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns what the blocking Sendfax would return, element 0 of the reply, and rethrows any
        ''' error from the call.
        ''' </summary>
        Public Function EndSendfax(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        Public Overloads Sub SendfaxAsync(ByVal Username As String, ByVal Password As String, ByVal FaxNumber As String, ByVal FileData() As Byte, ByVal FileType As String)
            Me.SendfaxAsync(Username, Password, FaxNumber, FileData, FileType, Nothing)
        End Sub
        
        ''' <summary>
        ''' FileData is held in the argument array until the call runs. The SendfaxCompleted handler
        ''' receives the reply, not the bytes that were sent.
        ''' </summary>
        Public Overloads Sub SendfaxAsync(ByVal Username As String, ByVal Password As String, ByVal FaxNumber As String, ByVal FileData() As Byte, ByVal FileType As String, ByVal userState As Object)
            If (Me.SendfaxOperationCompleted Is Nothing) Then
                Me.SendfaxOperationCompleted = AddressOf Me.OnSendfaxOperationCompleted
            End If
            Me.InvokeAsync("Sendfax", New Object() {Username, Password, FaxNumber, FileData, FileType}, Me.SendfaxOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SendfaxCompleted only when a handler is attached; otherwise the reply is
        ''' discarded.
        ''' </summary>
        Private Sub OnSendfaxOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendfaxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendfaxCompleted(Me, New SendfaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Extends Sendfax with several numbers, several files, a delivery time, a resolution flag
        ''' and header fields. All file content travels in the single FilesData byte array, while
        ''' FaxNumbers, FileTypes and FileSizes are plain strings passed through unchanged. Nothing
        ''' here splits, counts or checks them against each other.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/SendfaxEx", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendfaxEx(ByVal Username As String, ByVal Password As String, ByVal FaxNumbers As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FilesData() As Byte, ByVal FileTypes As String, ByVal FileSizes As String, ByVal Postpone As Date, ByVal IsHighResolution As Boolean, ByVal CSID As String, ByVal Subject As String, ByVal ReplyAddress As String) As Long
            ' Postpone is a Date, a value type, so it is always sent. Passing Nothing for it gives
            ' the minimum Date value rather than leaving the element out.
            Dim results() As Object = Me.Invoke("SendfaxEx", New Object() {Username, Password, FaxNumbers, FilesData, FileTypes, FileSizes, Postpone, IsHighResolution, CSID, Subject, ReplyAddress})
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' BeginSendfaxEx takes the same eleven values in the same order, followed by callback and
        ''' state.
        ''' </summary>
        Public Function BeginSendfaxEx(ByVal Username As String, ByVal Password As String, ByVal FaxNumbers As String, ByVal FilesData() As Byte, ByVal FileTypes As String, ByVal FileSizes As String, ByVal Postpone As Date, ByVal IsHighResolution As Boolean, ByVal CSID As String, ByVal Subject As String, ByVal ReplyAddress As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SendfaxEx", New Object() {Username, Password, FaxNumbers, FilesData, FileTypes, FileSizes, Postpone, IsHighResolution, CSID, Subject, ReplyAddress}, callback, asyncState)
        End Function
        
        Public Function EndSendfaxEx(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        Public Overloads Sub SendfaxExAsync(ByVal Username As String, ByVal Password As String, ByVal FaxNumbers As String, ByVal FilesData() As Byte, ByVal FileTypes As String, ByVal FileSizes As String, ByVal Postpone As Date, ByVal IsHighResolution As Boolean, ByVal CSID As String, ByVal Subject As String, ByVal ReplyAddress As String)
            Me.SendfaxExAsync(Username, Password, FaxNumbers, FilesData, FileTypes, FileSizes, Postpone, IsHighResolution, CSID, Subject, ReplyAddress, Nothing)
        End Sub
        
        ''' <summary>
        ''' The eleven values are packed in signature order, the same order the blocking form uses,
        ''' so the reply layout and the SendfaxExCompleted arguments match the blocking call.
        ''' </summary>
        Public Overloads Sub SendfaxExAsync(ByVal Username As String, ByVal Password As String, ByVal FaxNumbers As String, ByVal FilesData() As Byte, ByVal FileTypes As String, ByVal FileSizes As String, ByVal Postpone As Date, ByVal IsHighResolution As Boolean, ByVal CSID As String, ByVal Subject As String, ByVal ReplyAddress As String, ByVal userState As Object)
            If (Me.SendfaxExOperationCompleted Is Nothing) Then
                Me.SendfaxExOperationCompleted = AddressOf Me.OnSendfaxExOperationCompleted
            End If
            Me.InvokeAsync("SendfaxEx", New Object() {Username, Password, FaxNumbers, FilesData, FileTypes, FileSizes, Postpone, IsHighResolution, CSID, Subject, ReplyAddress}, Me.SendfaxExOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an asynchronous SendfaxEx call ends and forwards its Long result inside
        ''' SendfaxExCompletedEventArgs, if a handler is attached.
        ''' </summary>
        Private Sub OnSendfaxExOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendfaxExCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendfaxExCompleted(Me, New SendfaxExCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The widest send operation, with eighteen parameters. It keeps every SendfaxEx parameter
        ''' and adds Contacts, RetriesToPerform, PageHeader, JobID, PageSize, PageOrientation and
        ''' IsFineRendering. The argument arrays in its blocking, Begin and Async methods list the
        ''' values in exactly this parameter order. Changing one array without the others, or
        ''' without the signature, pairs values with the wrong element names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/SendfaxEx_2", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendfaxEx_2(ByVal Username As String, ByVal Password As String, ByVal FaxNumbers As String, ByVal Contacts As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FilesData() As Byte, ByVal FileTypes As String, ByVal FileSizes As String, ByVal Postpone As Date, ByVal RetriesToPerform As Integer, ByVal CSID As String, ByVal PageHeader As String, ByVal JobID As String, ByVal Subject As String, ByVal ReplyAddress As String, ByVal PageSize As String, ByVal PageOrientation As String, ByVal IsHighResolution As Boolean, ByVal IsFineRendering As Boolean) As Long
            ' RetriesToPerform is an Integer passed as is. No range is enforced here, so zero or
            ' negative values reach the server unchanged.
            Dim results() As Object = Me.Invoke("SendfaxEx_2", New Object() {Username, Password, FaxNumbers, Contacts, FilesData, FileTypes, FileSizes, Postpone, RetriesToPerform, CSID, PageHeader, JobID, Subject, ReplyAddress, PageSize, PageOrientation, IsHighResolution, IsFineRendering})
            Return CType(results(0),Long)
        End Function
        
        Public Function BeginSendfaxEx_2(ByVal Username As String, ByVal Password As String, ByVal FaxNumbers As String, ByVal Contacts As String, ByVal FilesData() As Byte, ByVal FileTypes As String, ByVal FileSizes As String, ByVal Postpone As Date, ByVal RetriesToPerform As Integer, ByVal CSID As String, ByVal PageHeader As String, ByVal JobID As String, ByVal Subject As String, ByVal ReplyAddress As String, ByVal PageSize As String, ByVal PageOrientation As String, ByVal IsHighResolution As Boolean, ByVal IsFineRendering As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SendfaxEx_2", New Object() {Username, Password, FaxNumbers, Contacts, FilesData, FileTypes, FileSizes, Postpone, RetriesToPerform, CSID, PageHeader, JobID, Subject, ReplyAddress, PageSize, PageOrientation, IsHighResolution, IsFineRendering}, callback, asyncState)
        End Function
        
        Public Function EndSendfaxEx_2(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Passes all eighteen values plus Nothing for userState to the overload below.
        ''' </summary>
        Public Overloads Sub SendfaxEx_2Async(ByVal Username As String, ByVal Password As String, ByVal FaxNumbers As String, ByVal Contacts As String, ByVal FilesData() As Byte, ByVal FileTypes As String, ByVal FileSizes As String, ByVal Postpone As Date, ByVal RetriesToPerform As Integer, ByVal CSID As String, ByVal PageHeader As String, ByVal JobID As String, ByVal Subject As String, ByVal ReplyAddress As String, ByVal PageSize As String, ByVal PageOrientation As String, ByVal IsHighResolution As Boolean, ByVal IsFineRendering As Boolean)
            Me.SendfaxEx_2Async(Username, Password, FaxNumbers, Contacts, FilesData, FileTypes, FileSizes, Postpone, RetriesToPerform, CSID, PageHeader, JobID, Subject, ReplyAddress, PageSize, PageOrientation, IsHighResolution, IsFineRendering, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate setup as every Async form. The eighteen values must stay in the order
        ''' used by the blocking method.
        ''' </summary>
        Public Overloads Sub SendfaxEx_2Async(ByVal Username As String, ByVal Password As String, ByVal FaxNumbers As String, ByVal Contacts As String, ByVal FilesData() As Byte, ByVal FileTypes As String, ByVal FileSizes As String, ByVal Postpone As Date, ByVal RetriesToPerform As Integer, ByVal CSID As String, ByVal PageHeader As String, ByVal JobID As String, ByVal Subject As String, ByVal ReplyAddress As String, ByVal PageSize As String, ByVal PageOrientation As String, ByVal IsHighResolution As Boolean, ByVal IsFineRendering As Boolean, ByVal userState As Object)
            If (Me.SendfaxEx_2OperationCompleted Is Nothing) Then
                Me.SendfaxEx_2OperationCompleted = AddressOf Me.OnSendfaxEx_2OperationCompleted
            End If
            Me.InvokeAsync("SendfaxEx_2", New Object() {Username, Password, FaxNumbers, Contacts, FilesData, FileTypes, FileSizes, Postpone, RetriesToPerform, CSID, PageHeader, JobID, Subject, ReplyAddress, PageSize, PageOrientation, IsHighResolution, IsFineRendering}, Me.SendfaxEx_2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the completion of SendfaxEx_2 to its event with the reply's Long in the results
        ''' array.
        ''' </summary>
        Private Sub OnSendfaxEx_2OperationCompleted(ByVal arg As Object)
            If (Not (Me.SendfaxEx_2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendfaxEx_2Completed(Me, New SendfaxEx_2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the Long TransactionID of an earlier fax and a FaxNumber, and returns a Long from
        ''' element 0 like the send operations do.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/ReSendFax", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReSendFax(ByVal Username As String, ByVal Password As String, ByVal TransactionID As Long, ByVal FaxNumber As String) As Long
            ' Four arguments, in the order of the parameters above; none is ByRef, so the reply
            ' holds only the return value.
            Dim results() As Object = Me.Invoke("ReSendFax", New Object() {Username, Password, TransactionID, FaxNumber})
            Return CType(results(0),Long)
        End Function
        
        Public Function BeginReSendFax(ByVal Username As String, ByVal Password As String, ByVal TransactionID As Long, ByVal FaxNumber As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ReSendFax", New Object() {Username, Password, TransactionID, FaxNumber}, callback, asyncState)
        End Function
        
        Public Function EndReSendFax(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Passes Nothing for userState to the overload below.
        ''' </summary>
        Public Overloads Sub ReSendFaxAsync(ByVal Username As String, ByVal Password As String, ByVal TransactionID As Long, ByVal FaxNumber As String)
            Me.ReSendFaxAsync(Username, Password, TransactionID, FaxNumber, Nothing)
        End Sub
        
        Public Overloads Sub ReSendFaxAsync(ByVal Username As String, ByVal Password As String, ByVal TransactionID As Long, ByVal FaxNumber As String, ByVal userState As Object)
            If (Me.ReSendFaxOperationCompleted Is Nothing) Then
                Me.ReSendFaxOperationCompleted = AddressOf Me.OnReSendFaxOperationCompleted
            End If
            Me.InvokeAsync("ReSendFax", New Object() {Username, Password, TransactionID, FaxNumber}, Me.ReSendFaxOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ReSendFaxCompleted only if subscribed; otherwise the result is lost.
        ''' </summary>
        Private Sub OnReSendFaxOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReSendFaxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReSendFaxCompleted(Me, New ReSendFaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Pages through fax records. LastTransactionID and MaxItems go out, and besides the
        ''' returned FaxItemEx array the reply fills three ByRef integers. The ByRef parameters are
        ''' also sent in the request with whatever values they hold, because Invoke serializes every
        ''' parameter. Their values are overwritten only when the call returns normally.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/FaxStatusEx", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FaxStatusEx(ByVal Username As String, ByVal Password As String, ByVal LastTransactionID As Integer, ByVal MaxItems As Integer, ByRef TotalCount As Integer, ByRef ListSize As Integer, ByRef ResultCode As Integer) As <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> FaxItemEx()
            Dim results() As Object = Me.Invoke("FaxStatusEx", New Object() {Username, Password, LastTransactionID, MaxItems, TotalCount, ListSize, ResultCode})
            ' The reply for this call has four elements: 0 is the item array, 1 TotalCount, 2
            ' ListSize and 3 ResultCode, matching the order of the ByRef parameters. For example,
            ' a reply of items, 120, 25 and 0 leaves TotalCount at 120, ListSize at 25 and
            ' ResultCode at 0.
            TotalCount = CType(results(1),Integer)
            ListSize = CType(results(2),Integer)
            ResultCode = CType(results(3),Integer)
            ' Items of the array are declared non-nullable in XML, so no nil item is expected. The
            ' array itself is whatever the serializer produced from the reply, and it is returned
            ' without checks.
            Return CType(results(0),FaxItemEx())
        End Function
        
        ''' <summary>
        ''' The Begin form takes the ByRef values ByVal, because here they are only sent. Their
        ''' replies are read through EndFaxStatusEx.
        ''' </summary>
        Public Function BeginFaxStatusEx(ByVal Username As String, ByVal Password As String, ByVal LastTransactionID As Integer, ByVal MaxItems As Integer, ByVal TotalCount As Integer, ByVal ListSize As Integer, ByVal ResultCode As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FaxStatusEx", New Object() {Username, Password, LastTransactionID, MaxItems, TotalCount, ListSize, ResultCode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Unpacks the same four reply elements as the blocking form, so both forms fill
        ''' TotalCount, ListSize and ResultCode identically.
        ''' </summary>
        Public Function EndFaxStatusEx(ByVal asyncResult As System.IAsyncResult, ByRef TotalCount As Integer, ByRef ListSize As Integer, ByRef ResultCode As Integer) As FaxItemEx()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            TotalCount = CType(results(1),Integer)
            ListSize = CType(results(2),Integer)
            ResultCode = CType(results(3),Integer)
            Return CType(results(0),FaxItemEx())
        End Function
        
        Public Overloads Sub FaxStatusExAsync(ByVal Username As String, ByVal Password As String, ByVal LastTransactionID As Integer, ByVal MaxItems As Integer, ByVal TotalCount As Integer, ByVal ListSize As Integer, ByVal ResultCode As Integer)
            Me.FaxStatusExAsync(Username, Password, LastTransactionID, MaxItems, TotalCount, ListSize, ResultCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Async form has nowhere to write ByRef results, so TotalCount, ListSize and
        ''' ResultCode are taken ByVal and only sent.
        ''' </summary>
        Public Overloads Sub FaxStatusExAsync(ByVal Username As String, ByVal Password As String, ByVal LastTransactionID As Integer, ByVal MaxItems As Integer, ByVal TotalCount As Integer, ByVal ListSize As Integer, ByVal ResultCode As Integer, ByVal userState As Object)
            If (Me.FaxStatusExOperationCompleted Is Nothing) Then
                Me.FaxStatusExOperationCompleted = AddressOf Me.OnFaxStatusExOperationCompleted
            End If
            Me.InvokeAsync("FaxStatusEx", New Object() {Username, Password, LastTransactionID, MaxItems, TotalCount, ListSize, ResultCode}, Me.FaxStatusExOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' FaxStatusExCompletedEventArgs receives the whole Results array, including positions 1 to
        ''' 3 that the blocking form copies into its ByRef parameters.
        ''' </summary>
        Private Sub OnFaxStatusExOperationCompleted(ByVal arg As Object)
            If (Not (Me.FaxStatusExCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FaxStatusExCompleted(Me, New FaxStatusExCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Selects records by a Verb and a VerbData string rather than by transaction position;
        ''' both strings pass through unchanged. Only ResultCode is ByRef, so the reply has two
        ''' elements: 0 is the FaxItemEx array and 1 is the code.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/FaxQuery", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FaxQuery(ByVal Username As String, ByVal Password As String, ByVal Verb As String, ByVal VerbData As String, ByVal MaxItems As Integer, ByRef ResultCode As Integer) As <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> FaxItemEx()
            Dim results() As Object = Me.Invoke("FaxQuery", New Object() {Username, Password, Verb, VerbData, MaxItems, ResultCode})
            ' Unlike the status calls, ResultCode sits at position 1 here, because it is the only
            ' ByRef output.
            ResultCode = CType(results(1),Integer)
            Return CType(results(0),FaxItemEx())
        End Function
        
        Public Function BeginFaxQuery(ByVal Username As String, ByVal Password As String, ByVal Verb As String, ByVal VerbData As String, ByVal MaxItems As Integer, ByVal ResultCode As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FaxQuery", New Object() {Username, Password, Verb, VerbData, MaxItems, ResultCode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads the same two elements as FaxQuery: the code from position 1 and the array from
        ''' position 0.
        ''' </summary>
        Public Function EndFaxQuery(ByVal asyncResult As System.IAsyncResult, ByRef ResultCode As Integer) As FaxItemEx()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ResultCode = CType(results(1),Integer)
            Return CType(results(0),FaxItemEx())
        End Function
        
        Public Overloads Sub FaxQueryAsync(ByVal Username As String, ByVal Password As String, ByVal Verb As String, ByVal VerbData As String, ByVal MaxItems As Integer, ByVal ResultCode As Integer)
            Me.FaxQueryAsync(Username, Password, Verb, VerbData, MaxItems, ResultCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' ResultCode is sent with the request, but its reply value reaches only the
        ''' FaxQueryCompleted handler.
        ''' </summary>
        Public Overloads Sub FaxQueryAsync(ByVal Username As String, ByVal Password As String, ByVal Verb As String, ByVal VerbData As String, ByVal MaxItems As Integer, ByVal ResultCode As Integer, ByVal userState As Object)
            If (Me.FaxQueryOperationCompleted Is Nothing) Then
                Me.FaxQueryOperationCompleted = AddressOf Me.OnFaxQueryOperationCompleted
            End If
            Me.InvokeAsync("FaxQuery", New Object() {Username, Password, Verb, VerbData, MaxItems, ResultCode}, Me.FaxQueryOperationCompleted, userState)
        End Sub
        
        Private Sub OnFaxQueryOperationCompleted(ByVal arg As Object)
            If (Not (Me.FaxQueryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FaxQueryCompleted(Me, New FaxQueryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request as FaxStatusEx and the same four-element reply layout, but element 0 is
        ''' deserialized as FaxItem rather than FaxItemEx. The two methods therefore return
        ''' different types and are not interchangeable.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/FaxStatus", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FaxStatus(ByVal Username As String, ByVal Password As String, ByVal LastTransactionID As Integer, ByVal MaxItems As Integer, ByRef TotalCount As Integer, ByRef ListSize As Integer, ByRef ResultCode As Integer) As <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> FaxItem()
            Dim results() As Object = Me.Invoke("FaxStatus", New Object() {Username, Password, LastTransactionID, MaxItems, TotalCount, ListSize, ResultCode})
            TotalCount = CType(results(1),Integer)
            ListSize = CType(results(2),Integer)
            ResultCode = CType(results(3),Integer)
            Return CType(results(0),FaxItem())
        End Function
        
        Public Function BeginFaxStatus(ByVal Username As String, ByVal Password As String, ByVal LastTransactionID As Integer, ByVal MaxItems As Integer, ByVal TotalCount As Integer, ByVal ListSize As Integer, ByVal ResultCode As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FaxStatus", New Object() {Username, Password, LastTransactionID, MaxItems, TotalCount, ListSize, ResultCode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Mirrors FaxStatus: positions 1 to 3 fill the ByRef integers and position 0 is cast to a
        ''' FaxItem array.
        ''' </summary>
        Public Function EndFaxStatus(ByVal asyncResult As System.IAsyncResult, ByRef TotalCount As Integer, ByRef ListSize As Integer, ByRef ResultCode As Integer) As FaxItem()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            TotalCount = CType(results(1),Integer)
            ListSize = CType(results(2),Integer)
            ResultCode = CType(results(3),Integer)
            Return CType(results(0),FaxItem())
        End Function
        
        Public Overloads Sub FaxStatusAsync(ByVal Username As String, ByVal Password As String, ByVal LastTransactionID As Integer, ByVal MaxItems As Integer, ByVal TotalCount As Integer, ByVal ListSize As Integer, ByVal ResultCode As Integer)
            Me.FaxStatusAsync(Username, Password, LastTransactionID, MaxItems, TotalCount, ListSize, ResultCode, Nothing)
        End Sub
        
        Public Overloads Sub FaxStatusAsync(ByVal Username As String, ByVal Password As String, ByVal LastTransactionID As Integer, ByVal MaxItems As Integer, ByVal TotalCount As Integer, ByVal ListSize As Integer, ByVal ResultCode As Integer, ByVal userState As Object)
            If (Me.FaxStatusOperationCompleted Is Nothing) Then
                Me.FaxStatusOperationCompleted = AddressOf Me.OnFaxStatusOperationCompleted
            End If
            Me.InvokeAsync("FaxStatus", New Object() {Username, Password, LastTransactionID, MaxItems, TotalCount, ListSize, ResultCode}, Me.FaxStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards FaxStatus completion with its four-element results array.
        ''' </summary>
        Private Sub OnFaxStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.FaxStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FaxStatusCompleted(Me, New FaxStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request and ByRef outputs as FaxStatus, but element 0 is a String. This class
        ''' returns that string as received and does not parse it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/FaxStatusXML", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FaxStatusXML(ByVal Username As String, ByVal Password As String, ByVal LastTransactionID As Integer, ByVal MaxItems As Integer, ByRef TotalCount As Integer, ByRef ListSize As Integer, ByRef ResultCode As Integer) As String
            Dim results() As Object = Me.Invoke("FaxStatusXML", New Object() {Username, Password, LastTransactionID, MaxItems, TotalCount, ListSize, ResultCode})
            TotalCount = CType(results(1),Integer)
            ListSize = CType(results(2),Integer)
            ResultCode = CType(results(3),Integer)
            ' A reply without the result element yields Nothing here rather than an empty string,
            ' so callers should test for both.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginFaxStatusXML(ByVal Username As String, ByVal Password As String, ByVal LastTransactionID As Integer, ByVal MaxItems As Integer, ByVal TotalCount As Integer, ByVal ListSize As Integer, ByVal ResultCode As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FaxStatusXML", New Object() {Username, Password, LastTransactionID, MaxItems, TotalCount, ListSize, ResultCode}, callback, asyncState)
        End Function
        
        Public Function EndFaxStatusXML(ByVal asyncResult As System.IAsyncResult, ByRef TotalCount As Integer, ByRef ListSize As Integer, ByRef ResultCode As Integer) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            TotalCount = CType(results(1),Integer)
            ListSize = CType(results(2),Integer)
            ResultCode = CType(results(3),Integer)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub FaxStatusXMLAsync(ByVal Username As String, ByVal Password As String, ByVal LastTransactionID As Integer, ByVal MaxItems As Integer, ByVal TotalCount As Integer, ByVal ListSize As Integer, ByVal ResultCode As Integer)
            Me.FaxStatusXMLAsync(Username, Password, LastTransactionID, MaxItems, TotalCount, ListSize, ResultCode, Nothing)
        End Sub
        
        Public Overloads Sub FaxStatusXMLAsync(ByVal Username As String, ByVal Password As String, ByVal LastTransactionID As Integer, ByVal MaxItems As Integer, ByVal TotalCount As Integer, ByVal ListSize As Integer, ByVal ResultCode As Integer, ByVal userState As Object)
            If (Me.FaxStatusXMLOperationCompleted Is Nothing) Then
                Me.FaxStatusXMLOperationCompleted = AddressOf Me.OnFaxStatusXMLOperationCompleted
            End If
            Me.InvokeAsync("FaxStatusXML", New Object() {Username, Password, LastTransactionID, MaxItems, TotalCount, ListSize, ResultCode}, Me.FaxStatusXMLOperationCompleted, userState)
        End Sub
        
        Private Sub OnFaxStatusXMLOperationCompleted(ByVal arg As Object)
            If (Not (Me.FaxStatusXMLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FaxStatusXMLCompleted(Me, New FaxStatusXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Image is ByRef: its current bytes are sent with the request, and on success it is
        ''' replaced by the array in reply element 1, decoded from base64. The Long in element 0 is
        ''' returned on its own. If Invoke throws, Image keeps its old value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/GetFaxImage", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFaxImage(ByVal Username As String, ByVal Password As String, ByVal TransactionID As Long, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByRef Image() As Byte) As Long
            Dim results() As Object = Me.Invoke("GetFaxImage", New Object() {Username, Password, TransactionID, Image})
            Image = CType(results(1),Byte())
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Image is sent here only because the request includes every parameter. The downloaded
        ''' bytes come back through EndGetFaxImage's ByRef parameter.
        ''' </summary>
        Public Function BeginGetFaxImage(ByVal Username As String, ByVal Password As String, ByVal TransactionID As Long, ByVal Image() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFaxImage", New Object() {Username, Password, TransactionID, Image}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Element 1 is assigned to Image before element 0 is returned, so after a normal return
        ''' both results are available to the caller.
        ''' </summary>
        Public Function EndGetFaxImage(ByVal asyncResult As System.IAsyncResult, ByRef Image() As Byte) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Image = CType(results(1),Byte())
            Return CType(results(0),Long)
        End Function
        
        Public Overloads Sub GetFaxImageAsync(ByVal Username As String, ByVal Password As String, ByVal TransactionID As Long, ByVal Image() As Byte)
            Me.GetFaxImageAsync(Username, Password, TransactionID, Image, Nothing)
        End Sub
        
        Public Overloads Sub GetFaxImageAsync(ByVal Username As String, ByVal Password As String, ByVal TransactionID As Long, ByVal Image() As Byte, ByVal userState As Object)
            If (Me.GetFaxImageOperationCompleted Is Nothing) Then
                Me.GetFaxImageOperationCompleted = AddressOf Me.OnGetFaxImageOperationCompleted
            End If
            Me.InvokeAsync("GetFaxImage", New Object() {Username, Password, TransactionID, Image}, Me.GetFaxImageOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' GetFaxImageCompletedEventArgs receives the whole results array, including the image
        ''' bytes at position 1.
        ''' </summary>
        Private Sub OnGetFaxImageOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFaxImageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFaxImageCompleted(Me, New GetFaxImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no parameters, not even credentials. New Object(-1) {} is a zero-length array,
        ''' because -1 is its upper bound, and that matches the empty parameter list Invoke expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/GetSupportedFileTypes", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSupportedFileTypes() As String
            Dim results() As Object = Me.Invoke("GetSupportedFileTypes", New Object(-1) {})
            ' The String is returned as received; no list is built from it.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetSupportedFileTypes(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSupportedFileTypes", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetSupportedFileTypes(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetSupportedFileTypesAsync()
            Me.GetSupportedFileTypesAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' An empty argument array is passed as in the blocking form; only userState distinguishes
        ''' concurrent calls.
        ''' </summary>
        Public Overloads Sub GetSupportedFileTypesAsync(ByVal userState As Object)
            If (Me.GetSupportedFileTypesOperationCompleted Is Nothing) Then
                Me.GetSupportedFileTypesOperationCompleted = AddressOf Me.OnGetSupportedFileTypesOperationCompleted
            End If
            Me.InvokeAsync("GetSupportedFileTypes", New Object(-1) {}, Me.GetSupportedFileTypesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSupportedFileTypesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSupportedFileTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSupportedFileTypesCompleted(Me, New GetSupportedFileTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Asks the server about one FileType string, and the answer is a Boolean in element 0. No
        ''' credentials are sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/IsSupportedFileType", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsSupportedFileType(ByVal FileType As String) As Boolean
            Dim results() As Object = Me.Invoke("IsSupportedFileType", New Object() {FileType})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginIsSupportedFileType(ByVal FileType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IsSupportedFileType", New Object() {FileType}, callback, asyncState)
        End Function
        
        Public Function EndIsSupportedFileType(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub IsSupportedFileTypeAsync(ByVal FileType As String)
            Me.IsSupportedFileTypeAsync(FileType, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate setup; the Boolean answer reaches IsSupportedFileTypeCompleted inside
        ''' the results array.
        ''' </summary>
        Public Overloads Sub IsSupportedFileTypeAsync(ByVal FileType As String, ByVal userState As Object)
            If (Me.IsSupportedFileTypeOperationCompleted Is Nothing) Then
                Me.IsSupportedFileTypeOperationCompleted = AddressOf Me.OnIsSupportedFileTypeOperationCompleted
            End If
            Me.InvokeAsync("IsSupportedFileType", New Object() {FileType}, Me.IsSupportedFileTypeOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsSupportedFileTypeOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsSupportedFileTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IsSupportedFileTypeCompleted(Me, New IsSupportedFileTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' TransactionID is an Integer here, so its range ends at 2,147,483,647. A Long value must
        ''' be converted before the call, and CInt throws OverflowException for values beyond that
        ''' range.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/HideFax", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HideFax(ByVal Username As String, ByVal Password As String, ByVal TransactionID As Integer) As Integer
            ' Three arguments go out and an Integer status comes back from element 0.
            Dim results() As Object = Me.Invoke("HideFax", New Object() {Username, Password, TransactionID})
            Return CType(results(0),Integer)
        End Function
        
        Public Function BeginHideFax(ByVal Username As String, ByVal Password As String, ByVal TransactionID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("HideFax", New Object() {Username, Password, TransactionID}, callback, asyncState)
        End Function
        
        Public Function EndHideFax(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub HideFaxAsync(ByVal Username As String, ByVal Password As String, ByVal TransactionID As Integer)
            Me.HideFaxAsync(Username, Password, TransactionID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Passes the three request values and userState. The Integer status reaches
        ''' HideFaxCompleted only if a handler is attached.
        ''' </summary>
        Public Overloads Sub HideFaxAsync(ByVal Username As String, ByVal Password As String, ByVal TransactionID As Integer, ByVal userState As Object)
            If (Me.HideFaxOperationCompleted Is Nothing) Then
                Me.HideFaxOperationCompleted = AddressOf Me.OnHideFaxOperationCompleted
            End If
            Me.InvokeAsync("HideFax", New Object() {Username, Password, TransactionID}, Me.HideFaxOperationCompleted, userState)
        End Sub
        
        Private Sub OnHideFaxOperationCompleted(ByVal arg As Object)
            If (Not (Me.HideFaxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent HideFaxCompleted(Me, New HideFaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Opens an upload session. SessionID is ByRef: it is sent with its current value and
        ''' replaced from reply element 1, and the Integer from element 0 is returned as a status.
        ''' UploadFileChunk and CancelFileUpload both take this session string as their first
        ''' argument.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/StartFileUpload", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StartFileUpload(ByVal Username As String, ByVal Password As String, ByRef SessionID As String) As Integer
            Dim results() As Object = Me.Invoke("StartFileUpload", New Object() {Username, Password, SessionID})
            ' Assigned only when Invoke returns normally, so after an exception the caller's
            ' SessionID keeps its previous value.
            SessionID = CType(results(1),String)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' The Begin form cannot return the session string until EndStartFileUpload runs, so chunks
        ''' cannot be sent before that End call.
        ''' </summary>
        Public Function BeginStartFileUpload(ByVal Username As String, ByVal Password As String, ByVal SessionID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("StartFileUpload", New Object() {Username, Password, SessionID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads the session string from position 1 into the ByRef parameter and returns the status
        ''' from position 0.
        ''' </summary>
        Public Function EndStartFileUpload(ByVal asyncResult As System.IAsyncResult, ByRef SessionID As String) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            SessionID = CType(results(1),String)
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub StartFileUploadAsync(ByVal Username As String, ByVal Password As String, ByVal SessionID As String)
            Me.StartFileUploadAsync(Username, Password, SessionID, Nothing)
        End Sub
        
        Public Overloads Sub StartFileUploadAsync(ByVal Username As String, ByVal Password As String, ByVal SessionID As String, ByVal userState As Object)
            If (Me.StartFileUploadOperationCompleted Is Nothing) Then
                Me.StartFileUploadOperationCompleted = AddressOf Me.OnStartFileUploadOperationCompleted
            End If
            Me.InvokeAsync("StartFileUpload", New Object() {Username, Password, SessionID}, Me.StartFileUploadOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The new session string is inside the results array handed to
        ''' StartFileUploadCompletedEventArgs, and it is lost if no handler is attached.
        ''' </summary>
        Private Sub OnStartFileUploadOperationCompleted(ByVal arg As Object)
            If (Not (Me.StartFileUploadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent StartFileUploadCompleted(Me, New StartFileUploadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one base64-encoded piece of a file for the given session, with IsLast True on the
        ''' final piece. Splitting the file is left to the caller. For example, a 100,000-byte file
        ''' in 40,000-byte chunks takes three calls carrying 40,000, 40,000 and 20,000 bytes, the
        ''' third with IsLast True. No credentials are sent; the session string alone names the
        ''' upload.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/UploadFileChunk", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadFileChunk(ByVal SessionID As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Chunk() As Byte, ByVal IsLast As Boolean) As Integer
            ' This class keeps no record of the session or of how many chunks have gone out. Every
            ' chunk call is an independent request.
            Dim results() As Object = Me.Invoke("UploadFileChunk", New Object() {SessionID, Chunk, IsLast})
            Return CType(results(0),Integer)
        End Function
        
        Public Function BeginUploadFileChunk(ByVal SessionID As String, ByVal Chunk() As Byte, ByVal IsLast As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UploadFileChunk", New Object() {SessionID, Chunk, IsLast}, callback, asyncState)
        End Function
        
        Public Function EndUploadFileChunk(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub UploadFileChunkAsync(ByVal SessionID As String, ByVal Chunk() As Byte, ByVal IsLast As Boolean)
            Me.UploadFileChunkAsync(SessionID, Chunk, IsLast, Nothing)
        End Sub
        
        ''' <summary>
        ''' Several UploadFileChunkAsync calls can be pending at once, and nothing here orders their
        ''' arrival. To keep chunks in sequence, start the next call from the previous
        ''' UploadFileChunkCompleted handler.
        ''' </summary>
        Public Overloads Sub UploadFileChunkAsync(ByVal SessionID As String, ByVal Chunk() As Byte, ByVal IsLast As Boolean, ByVal userState As Object)
            If (Me.UploadFileChunkOperationCompleted Is Nothing) Then
                Me.UploadFileChunkOperationCompleted = AddressOf Me.OnUploadFileChunkOperationCompleted
            End If
            Me.InvokeAsync("UploadFileChunk", New Object() {SessionID, Chunk, IsLast}, Me.UploadFileChunkOperationCompleted, userState)
        End Sub
        
        Private Sub OnUploadFileChunkOperationCompleted(ByVal arg As Object)
            If (Not (Me.UploadFileChunkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UploadFileChunkCompleted(Me, New UploadFileChunkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Ends an upload session identified only by its string and returns an Integer status from
        ''' element 0. No credentials are sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/CancelFileUpload", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelFileUpload(ByVal SessionID As String) As Integer
            Dim results() As Object = Me.Invoke("CancelFileUpload", New Object() {SessionID})
            Return CType(results(0),Integer)
        End Function
        
        Public Function BeginCancelFileUpload(ByVal SessionID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CancelFileUpload", New Object() {SessionID}, callback, asyncState)
        End Function
        
        Public Function EndCancelFileUpload(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub CancelFileUploadAsync(ByVal SessionID As String)
            Me.CancelFileUploadAsync(SessionID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Passes the session string and userState. The status reaches CancelFileUploadCompleted
        ''' only if a handler is attached.
        ''' </summary>
        Public Overloads Sub CancelFileUploadAsync(ByVal SessionID As String, ByVal userState As Object)
            If (Me.CancelFileUploadOperationCompleted Is Nothing) Then
                Me.CancelFileUploadOperationCompleted = AddressOf Me.OnCancelFileUploadOperationCompleted
            End If
            Me.InvokeAsync("CancelFileUpload", New Object() {SessionID}, Me.CancelFileUploadOperationCompleted, userState)
        End Sub
        
        Private Sub OnCancelFileUploadOperationCompleted(ByVal arg As Object)
            If (Not (Me.CancelFileUploadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CancelFileUploadCompleted(Me, New CancelFileUploadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base method only to expose it on this class. It cancels the pending Async
        ''' call whose userState matches the argument, and it has no effect on blocking or Begin/End
        ''' calls.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for an absolute address whose host is localhost, compared without
        ''' regard to case, and whose port is 1024 or above. A localhost address on port 8080 gives
        ''' True; one on port 80, or the default https address on 443, gives False. Nothing or an
        ''' empty string gives False before any parsing.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed string, so for such
            ' input this method throws instead of returning False.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port is either the explicit port or the scheme's default, so an address written
            ' without a port counts as 80 or 443 and is never local. Only the host name localhost
            ' matches; a loopback IP address gives False.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
