' Wraps a remote SOAP fax web service as a client proxy class. Each remote operation (sending fax
' content as text or bytes, with basic or extended options; listing fax status as objects or as an
' XML string; fetching a fax image) comes in three forms: blocking, a Begin/End pair, and an
' event-based Async form. Every form passes an object array of arguments to the
' SoapHttpClientProtocol base, which sends the call under the SOAP action named in the method's
' attribute. The base returns the response parts as an object array: slot 0 is the return value
' and later slots are output parameters. Url and UseDefaultCredentials are shadowed so that
' default credentials are switched on only for a localhost endpoint on a port of 1024 or higher,
' and switched back off when the endpoint moves elsewhere, unless the caller chose them.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace cc.interfax.www
    
    ''' <summary>
    ''' WebServiceBinding gives the binding name and XML namespace that the base matches against
    ''' each method's SoapDocumentMethod attribute. DebuggerStepThrough makes the debugger step over
    ''' these members instead of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="InterFaxSoap", [Namespace]:="http://www.interfax.cc")>  _
    Public Class InterFax
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate for SendCharFaxAsync. It stays Nothing until the first async call,
        ''' then is reused for every later one on this instance, so repeated calls do not allocate a
        ''' new delegate.
        ''' </summary>
        Private SendCharFaxOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for SendfaxAsync, created on first use and then shared by all later
        ''' Sendfax async calls on this instance.
        ''' </summary>
        Private SendfaxOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for SendfaxExAsync, following the same create-once pattern as the
        ''' fields above.
        ''' </summary>
        Private SendfaxExOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for SendfaxEx_2Async, created on first use.
        ''' </summary>
        Private SendfaxEx_2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for FaxStatusExAsync, created on first use and reused afterwards.
        ''' </summary>
        Private FaxStatusExOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for FaxStatusAsync, created on first use and reused afterwards.
        ''' </summary>
        Private FaxStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for FaxStatusXMLAsync, created on first use and reused afterwards.
        ''' </summary>
        Private FaxStatusXMLOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for GetFaxImageAsync, created on first use and reused afterwards.
        ''' </summary>
        Private GetFaxImageOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True when the caller has assigned UseDefaultCredentials, or when the endpoint was not
        ''' local at construction. While it is False, the Url setter may switch default credentials
        ''' off on its own.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Assigns through the shadowed Url setter below, not the base property, so the
            ' credential rule is applied from the start. The address has an https scheme and no
            ' explicit port, so its port is 443.
            Me.Url = "https://www.interfax.cc/webservice/dfs.asmx"
            ' With the address above the port is 443, below 1024, so this test is False and the
            ' Else branch runs. It is True only when the address is a localhost URL with port 1024
            ' or above.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' A local endpoint on a high port gets the process's default credentials
                ' automatically, on the assumption that it is a development service on this
                ' machine.
                Me.UseDefaultCredentials = true
                ' Records that the line above was automatic rather than the caller's choice, so a
                ' later move to a non-local Url may undo it.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local start counts as an explicit choice. Since nothing else resets this
                ' flag to False, the Url setter will never change credentials on its own for this
                ' instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the endpoint can also adjust credentials. Code
        ''' holding this object through a SoapHttpClientProtocol variable reaches the base property
        ''' directly and skips this logic.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reads straight from the base; the shadow adds behaviour only on assignment.
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current endpoint is local, default
                ' credentials were enabled automatically, and the new value is not local. Example:
                ' moving from localhost:8080 to a remote host turns default credentials off, while
                ' moving from localhost:8080 to localhost:9090 leaves them on. AndAlso stops
                ' early, so the new value is parsed only when the first two conditions hold.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the caller-choice flag stays unchanged.
                    ' Going through the shadowed setter would mark the choice as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Must come after the test above, because that test reads the old MyBase.Url.
                ' Assigning first would compare the new value with itself.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property only to record that the caller picked a value.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Set even when the value is unchanged. From here on, the Url setter leaves
                ' credentials alone for the life of the instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event SendCharFaxCompleted As SendCharFaxCompletedEventHandler
        
        '''<remarks/>
        Public Event SendfaxCompleted As SendfaxCompletedEventHandler
        
        '''<remarks/>
        Public Event SendfaxExCompleted As SendfaxExCompletedEventHandler
        
        '''<remarks/>
        Public Event SendfaxEx_2Completed As SendfaxEx_2CompletedEventHandler
        
        '''<remarks/>
        Public Event FaxStatusExCompleted As FaxStatusExCompletedEventHandler
        
        '''<remarks/>
        Public Event FaxStatusCompleted As FaxStatusCompletedEventHandler
        
        '''<remarks/>
        Public Event FaxStatusXMLCompleted As FaxStatusXMLCompletedEventHandler
        
        '''<remarks/>
        Public Event GetFaxImageCompleted As GetFaxImageCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/SendCharFax", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendCharFax(ByVal Username As String, ByVal Password As String, ByVal FaxNumber As String, ByVal Data As String, ByVal FileType As String) As Long
            ' Invoke finds this method's SoapDocumentMethod attribute, serializes the five
            ' arguments as wrapped request elements in array order, and blocks until the response
            ' arrives. The array order must match the parameter list. A SOAP fault surfaces as an
            ' exception from Invoke rather than as a return value.
            Dim results() As Object = Me.Invoke("SendCharFax", New Object() {Username, Password, FaxNumber, Data, FileType})
            ' results(0) holds the single response value. CType converts it to Long, and a
            ' response of any other type would raise an InvalidCastException here.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Function BeginSendCharFax(ByVal Username As String, ByVal Password As String, ByVal FaxNumber As String, ByVal Data As String, ByVal FileType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The returned IAsyncResult must be passed
            ' to EndSendCharFax to obtain the Long, and callback runs once the response is in.
            Return Me.BeginInvoke("SendCharFax", New Object() {Username, Password, FaxNumber, Data, FileType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSendCharFax(ByVal asyncResult As System.IAsyncResult) As Long
            ' EndInvoke waits if the request is still pending and rethrows any failure from it.
            ' The results layout matches SendCharFax, with the value in slot 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendCharFaxAsync(ByVal Username As String, ByVal Password As String, ByVal FaxNumber As String, ByVal Data As String, ByVal FileType As String)
            ' Uses Nothing as userState, so a call started this way can be cancelled only through
            ' CancelAsync(Nothing).
            Me.SendCharFaxAsync(Username, Password, FaxNumber, Data, FileType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendCharFaxAsync(ByVal Username As String, ByVal Password As String, ByVal FaxNumber As String, ByVal Data As String, ByVal FileType As String, ByVal userState As Object)
            ' Binds the completion delegate on first use only. Every later SendCharFax async call
            ' on this instance shares it.
            If (Me.SendCharFaxOperationCompleted Is Nothing) Then
                Me.SendCharFaxOperationCompleted = AddressOf Me.OnSendCharFaxOperationCompleted
            End If
            ' InvokeAsync sends the request and, when it ends, calls the delegate with an
            ' InvokeCompletedEventArgs. That object carries the results array, any error, the
            ' cancellation flag and this userState, which ties the completion back to this
            ' particular call.
            Me.InvokeAsync("SendCharFax", New Object() {Username, Password, FaxNumber, Data, FileType}, Me.SendCharFaxOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the untyped base completion into the typed SendCharFaxCompleted event.
        ''' </summary>
        Private Sub OnSendCharFaxOperationCompleted(ByVal arg As Object)
            ' SendCharFaxCompletedEvent is the hidden backing field Visual Basic declares for the
            ' event. Testing it skips the cast and the event-args allocation when no handler is
            ' attached, and in that case the outcome, including any error, is dropped.
            If (Not (Me.SendCharFaxCompletedEvent) Is Nothing) Then
                ' Relies on the base passing InvokeCompletedEventArgs to this delegate; any other
                ' object would make CType throw.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged into the typed
                ' event arguments handed to subscribers.
                RaiseEvent SendCharFaxCompleted(Me, New SendCharFaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/Sendfax", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Sendfax(ByVal Username As String, ByVal Password As String, ByVal FaxNumber As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileData() As Byte, ByVal FileType As String) As Long
            ' Same flow as SendCharFax, but FileData is a byte array. Its XmlElement attribute
            ' with DataType base64Binary makes the serializer write the bytes as base64 text in
            ' the request.
            Dim results() As Object = Me.Invoke("Sendfax", New Object() {Username, Password, FaxNumber, FileData, FileType})
            ' The Long result comes from slot 0; Sendfax has no output parameters, so no other
            ' slot is read.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Function BeginSendfax(ByVal Username As String, ByVal Password As String, ByVal FaxNumber As String, ByVal FileData() As Byte, ByVal FileType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form carries no serialization attribute itself; it reuses the Sendfax
            ' metadata looked up by name, so the bytes are still sent as base64.
            Return Me.BeginInvoke("Sendfax", New Object() {Username, Password, FaxNumber, FileData, FileType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSendfax(ByVal asyncResult As System.IAsyncResult) As Long
            ' Returns the Long from slot 0 once the paired BeginSendfax call completes, rethrowing
            ' any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendfaxAsync(ByVal Username As String, ByVal Password As String, ByVal FaxNumber As String, ByVal FileData() As Byte, ByVal FileType As String)
            ' Delegates to the six-argument overload with no userState.
            Me.SendfaxAsync(Username, Password, FaxNumber, FileData, FileType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendfaxAsync(ByVal Username As String, ByVal Password As String, ByVal FaxNumber As String, ByVal FileData() As Byte, ByVal FileType As String, ByVal userState As Object)
            ' Lazy binding of the shared completion delegate, as in SendCharFaxAsync.
            If (Me.SendfaxOperationCompleted Is Nothing) Then
                Me.SendfaxOperationCompleted = AddressOf Me.OnSendfaxOperationCompleted
            End If
            ' The argument array must list the five values in the same order as in Sendfax,
            ' because the base maps them to request elements by position.
            Me.InvokeAsync("Sendfax", New Object() {Username, Password, FaxNumber, FileData, FileType}, Me.SendfaxOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendfaxOperationCompleted(ByVal arg As Object)
            ' Only builds event arguments when SendfaxCompleted has at least one handler attached.
            If (Not (Me.SendfaxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed event on whatever context the base used to post the completion
                ' callback.
                RaiseEvent SendfaxCompleted(Me, New SendfaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/SendfaxEx", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendfaxEx(ByVal Username As String, ByVal Password As String, ByVal FaxNumbers As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FilesData() As Byte, ByVal FileTypes As String, ByVal FileSizes As String, ByVal Postpone As Date, ByVal IsHighResolution As Boolean, ByVal CSID As String, ByVal Subject As String, ByVal ReplyAddress As String) As Long
            ' Eleven arguments in declaration order. Postpone (a Date) and IsHighResolution (a
            ' Boolean) are written by the XML serializer in their schema forms. FaxNumbers,
            ' FileTypes and FileSizes are single strings, so any packing of several items into
            ' them is up to the caller.
            Dim results() As Object = Me.Invoke("SendfaxEx", New Object() {Username, Password, FaxNumbers, FilesData, FileTypes, FileSizes, Postpone, IsHighResolution, CSID, Subject, ReplyAddress})
            ' The Long return sits in slot 0, as in the simpler send operations.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Function BeginSendfaxEx(ByVal Username As String, ByVal Password As String, ByVal FaxNumbers As String, ByVal FilesData() As Byte, ByVal FileTypes As String, ByVal FileSizes As String, ByVal Postpone As Date, ByVal IsHighResolution As Boolean, ByVal CSID As String, ByVal Subject As String, ByVal ReplyAddress As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array must stay identical in content and order to the one in SendfaxEx, or the
            ' request will not match its metadata.
            Return Me.BeginInvoke("SendfaxEx", New Object() {Username, Password, FaxNumbers, FilesData, FileTypes, FileSizes, Postpone, IsHighResolution, CSID, Subject, ReplyAddress}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSendfaxEx(ByVal asyncResult As System.IAsyncResult) As Long
            ' Completes a BeginSendfaxEx call and unwraps slot 0 as Long.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendfaxExAsync(ByVal Username As String, ByVal Password As String, ByVal FaxNumbers As String, ByVal FilesData() As Byte, ByVal FileTypes As String, ByVal FileSizes As String, ByVal Postpone As Date, ByVal IsHighResolution As Boolean, ByVal CSID As String, ByVal Subject As String, ByVal ReplyAddress As String)
            ' Forwards to the overload that takes userState, passing Nothing.
            Me.SendfaxExAsync(Username, Password, FaxNumbers, FilesData, FileTypes, FileSizes, Postpone, IsHighResolution, CSID, Subject, ReplyAddress, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendfaxExAsync(ByVal Username As String, ByVal Password As String, ByVal FaxNumbers As String, ByVal FilesData() As Byte, ByVal FileTypes As String, ByVal FileSizes As String, ByVal Postpone As Date, ByVal IsHighResolution As Boolean, ByVal CSID As String, ByVal Subject As String, ByVal ReplyAddress As String, ByVal userState As Object)
            ' Creates the SendfaxEx completion delegate the first time any SendfaxEx async call is
            ' made.
            If (Me.SendfaxExOperationCompleted Is Nothing) Then
                Me.SendfaxExOperationCompleted = AddressOf Me.OnSendfaxExOperationCompleted
            End If
            ' Queues the same eleven-element request as SendfaxEx; completion arrives through
            ' OnSendfaxExOperationCompleted.
            Me.InvokeAsync("SendfaxEx", New Object() {Username, Password, FaxNumbers, FilesData, FileTypes, FileSizes, Postpone, IsHighResolution, CSID, Subject, ReplyAddress}, Me.SendfaxExOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendfaxExOperationCompleted(ByVal arg As Object)
            ' No subscribers means the completion is ignored and nothing is allocated.
            If (Not (Me.SendfaxExCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base results in the operation-specific event arguments and raises
                ' SendfaxExCompleted.
                RaiseEvent SendfaxExCompleted(Me, New SendfaxExCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/SendfaxEx_2", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendfaxEx_2(ByVal Username As String, ByVal Password As String, ByVal FaxNumbers As String, ByVal Contacts As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FilesData() As Byte, ByVal FileTypes As String, ByVal FileSizes As String, ByVal Postpone As Date, ByVal RetriesToPerform As Integer, ByVal CSID As String, ByVal PageHeader As String, ByVal JobID As String, ByVal Subject As String, ByVal ReplyAddress As String, ByVal PageSize As String, ByVal PageOrientation As String, ByVal IsHighResolution As Boolean, ByVal IsFineRendering As Boolean) As Long
            ' Eighteen positional arguments. Adding, removing or reordering a parameter requires
            ' the same change in the Begin and Async arrays below, because slots are matched to
            ' parameters by position. RetriesToPerform is an Integer and the two resolution and
            ' rendering flags are Booleans; all other options travel as strings.
            Dim results() As Object = Me.Invoke("SendfaxEx_2", New Object() {Username, Password, FaxNumbers, Contacts, FilesData, FileTypes, FileSizes, Postpone, RetriesToPerform, CSID, PageHeader, JobID, Subject, ReplyAddress, PageSize, PageOrientation, IsHighResolution, IsFineRendering})
            ' Slot 0 is the only response part read, cast to Long.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Function BeginSendfaxEx_2(ByVal Username As String, ByVal Password As String, ByVal FaxNumbers As String, ByVal Contacts As String, ByVal FilesData() As Byte, ByVal FileTypes As String, ByVal FileSizes As String, ByVal Postpone As Date, ByVal RetriesToPerform As Integer, ByVal CSID As String, ByVal PageHeader As String, ByVal JobID As String, ByVal Subject As String, ByVal ReplyAddress As String, ByVal PageSize As String, ByVal PageOrientation As String, ByVal IsHighResolution As Boolean, ByVal IsFineRendering As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same eighteen-element array, started without blocking.
            Return Me.BeginInvoke("SendfaxEx_2", New Object() {Username, Password, FaxNumbers, Contacts, FilesData, FileTypes, FileSizes, Postpone, RetriesToPerform, CSID, PageHeader, JobID, Subject, ReplyAddress, PageSize, PageOrientation, IsHighResolution, IsFineRendering}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSendfaxEx_2(ByVal asyncResult As System.IAsyncResult) As Long
            ' Completes BeginSendfaxEx_2 and returns the Long from slot 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendfaxEx_2Async(ByVal Username As String, ByVal Password As String, ByVal FaxNumbers As String, ByVal Contacts As String, ByVal FilesData() As Byte, ByVal FileTypes As String, ByVal FileSizes As String, ByVal Postpone As Date, ByVal RetriesToPerform As Integer, ByVal CSID As String, ByVal PageHeader As String, ByVal JobID As String, ByVal Subject As String, ByVal ReplyAddress As String, ByVal PageSize As String, ByVal PageOrientation As String, ByVal IsHighResolution As Boolean, ByVal IsFineRendering As Boolean)
            ' Convenience overload passing Nothing as userState.
            Me.SendfaxEx_2Async(Username, Password, FaxNumbers, Contacts, FilesData, FileTypes, FileSizes, Postpone, RetriesToPerform, CSID, PageHeader, JobID, Subject, ReplyAddress, PageSize, PageOrientation, IsHighResolution, IsFineRendering, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendfaxEx_2Async(ByVal Username As String, ByVal Password As String, ByVal FaxNumbers As String, ByVal Contacts As String, ByVal FilesData() As Byte, ByVal FileTypes As String, ByVal FileSizes As String, ByVal Postpone As Date, ByVal RetriesToPerform As Integer, ByVal CSID As String, ByVal PageHeader As String, ByVal JobID As String, ByVal Subject As String, ByVal ReplyAddress As String, ByVal PageSize As String, ByVal PageOrientation As String, ByVal IsHighResolution As Boolean, ByVal IsFineRendering As Boolean, ByVal userState As Object)
            ' One-time creation of the SendfaxEx_2 completion delegate.
            If (Me.SendfaxEx_2OperationCompleted Is Nothing) Then
                Me.SendfaxEx_2OperationCompleted = AddressOf Me.OnSendfaxEx_2OperationCompleted
            End If
            ' Starts the request; the outcome reaches subscribers of SendfaxEx_2Completed.
            Me.InvokeAsync("SendfaxEx_2", New Object() {Username, Password, FaxNumbers, Contacts, FilesData, FileTypes, FileSizes, Postpone, RetriesToPerform, CSID, PageHeader, JobID, Subject, ReplyAddress, PageSize, PageOrientation, IsHighResolution, IsFineRendering}, Me.SendfaxEx_2OperationCompleted, userState)
        End Sub
        
        Private Sub OnSendfaxEx_2OperationCompleted(ByVal arg As Object)
            ' Skips work when SendfaxEx_2Completed has no handlers.
            If (Not (Me.SendfaxEx_2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the four completion values unchanged into
                ' SendfaxEx_2CompletedEventArgs.
                RaiseEvent SendfaxEx_2Completed(Me, New SendfaxEx_2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/FaxStatusEx", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FaxStatusEx(ByVal Username As String, ByVal Password As String, ByVal LastTransactionID As Integer, ByVal MaxItems As Integer, ByRef TotalCount As Integer, ByRef ListSize As Integer, ByRef ResultCode As Integer) As <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> FaxItemEx()
            ' TotalCount, ListSize and ResultCode are ByRef, so their current values are sent in
            ' the request. Their response values come back in results(1) to results(3), in
            ' declaration order, after the returned array in results(0).
            Dim results() As Object = Me.Invoke("FaxStatusEx", New Object() {Username, Password, LastTransactionID, MaxItems, TotalCount, ListSize, ResultCode})
            ' Example: a response whose parts are a list, then 10, 5 and 0 sets TotalCount to 10,
            ' ListSize to 5 and ResultCode to 0, and returns the list.
            TotalCount = CType(results(1),Integer)
            ListSize = CType(results(2),Integer)
            ResultCode = CType(results(3),Integer)
            ' The XmlArrayItem attribute with IsNullable False on the return type tells the
            ' serializer that item elements are not marked nil.
            Return CType(results(0),FaxItemEx())
        End Function
        
        '''<remarks/>
        Public Function BeginFaxStatusEx(ByVal Username As String, ByVal Password As String, ByVal LastTransactionID As Integer, ByVal MaxItems As Integer, ByVal TotalCount As Integer, ByVal ListSize As Integer, ByVal ResultCode As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form takes the three counters ByVal, so they are only sent. Their returned
            ' values are obtained through the ByRef parameters of EndFaxStatusEx.
            Return Me.BeginInvoke("FaxStatusEx", New Object() {Username, Password, LastTransactionID, MaxItems, TotalCount, ListSize, ResultCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFaxStatusEx(ByVal asyncResult As System.IAsyncResult, ByRef TotalCount As Integer, ByRef ListSize As Integer, ByRef ResultCode As Integer) As FaxItemEx()
            ' Unpacks the same four-slot layout as FaxStatusEx; the counters must be read from
            ' slots 1 to 3 in this order.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            TotalCount = CType(results(1),Integer)
            ListSize = CType(results(2),Integer)
            ResultCode = CType(results(3),Integer)
            Return CType(results(0),FaxItemEx())
        End Function
        
        '''<remarks/>
        Public Overloads Sub FaxStatusExAsync(ByVal Username As String, ByVal Password As String, ByVal LastTransactionID As Integer, ByVal MaxItems As Integer, ByVal TotalCount As Integer, ByVal ListSize As Integer, ByVal ResultCode As Integer)
            ' Counters are ByVal here as well. Their response values reach the caller only through
            ' the Results carried into FaxStatusExCompletedEventArgs.
            Me.FaxStatusExAsync(Username, Password, LastTransactionID, MaxItems, TotalCount, ListSize, ResultCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FaxStatusExAsync(ByVal Username As String, ByVal Password As String, ByVal LastTransactionID As Integer, ByVal MaxItems As Integer, ByVal TotalCount As Integer, ByVal ListSize As Integer, ByVal ResultCode As Integer, ByVal userState As Object)
            ' First async call creates the delegate; later ones reuse it.
            If (Me.FaxStatusExOperationCompleted Is Nothing) Then
                Me.FaxStatusExOperationCompleted = AddressOf Me.OnFaxStatusExOperationCompleted
            End If
            ' Sends the same seven-element request as FaxStatusEx.
            Me.InvokeAsync("FaxStatusEx", New Object() {Username, Password, LastTransactionID, MaxItems, TotalCount, ListSize, ResultCode}, Me.FaxStatusExOperationCompleted, userState)
        End Sub
        
        Private Sub OnFaxStatusExOperationCompleted(ByVal arg As Object)
            ' Raises nothing when no handler is attached, so the returned list and counters are
            ' discarded.
            If (Not (Me.FaxStatusExCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the full results array, including the three counter slots, into the typed
                ' event arguments.
                RaiseEvent FaxStatusExCompleted(Me, New FaxStatusExCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/FaxStatus", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FaxStatus(ByVal Username As String, ByVal Password As String, ByVal LastTransactionID As Integer, ByVal MaxItems As Integer, ByRef TotalCount As Integer, ByRef ListSize As Integer, ByRef ResultCode As Integer) As <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> FaxItem()
            ' Same request shape and output slots as FaxStatusEx; only the element type of the
            ' returned array differs.
            Dim results() As Object = Me.Invoke("FaxStatus", New Object() {Username, Password, LastTransactionID, MaxItems, TotalCount, ListSize, ResultCode})
            TotalCount = CType(results(1),Integer)
            ListSize = CType(results(2),Integer)
            ResultCode = CType(results(3),Integer)
            ' Slot 0 is cast to a FaxItem array, so a response holding a different element type
            ' fails the conversion.
            Return CType(results(0),FaxItem())
        End Function
        
        '''<remarks/>
        Public Function BeginFaxStatus(ByVal Username As String, ByVal Password As String, ByVal LastTransactionID As Integer, ByVal MaxItems As Integer, ByVal TotalCount As Integer, ByVal ListSize As Integer, ByVal ResultCode As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form for FaxStatus. Counters are sent by value, and EndFaxStatus returns their
            ' new values.
            Return Me.BeginInvoke("FaxStatus", New Object() {Username, Password, LastTransactionID, MaxItems, TotalCount, ListSize, ResultCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFaxStatus(ByVal asyncResult As System.IAsyncResult, ByRef TotalCount As Integer, ByRef ListSize As Integer, ByRef ResultCode As Integer) As FaxItem()
            ' Same four-slot unpacking as EndFaxStatusEx.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            TotalCount = CType(results(1),Integer)
            ListSize = CType(results(2),Integer)
            ResultCode = CType(results(3),Integer)
            Return CType(results(0),FaxItem())
        End Function
        
        '''<remarks/>
        Public Overloads Sub FaxStatusAsync(ByVal Username As String, ByVal Password As String, ByVal LastTransactionID As Integer, ByVal MaxItems As Integer, ByVal TotalCount As Integer, ByVal ListSize As Integer, ByVal ResultCode As Integer)
            ' Forwards with Nothing as userState.
            Me.FaxStatusAsync(Username, Password, LastTransactionID, MaxItems, TotalCount, ListSize, ResultCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FaxStatusAsync(ByVal Username As String, ByVal Password As String, ByVal LastTransactionID As Integer, ByVal MaxItems As Integer, ByVal TotalCount As Integer, ByVal ListSize As Integer, ByVal ResultCode As Integer, ByVal userState As Object)
            ' Creates the FaxStatus completion delegate on first use.
            If (Me.FaxStatusOperationCompleted Is Nothing) Then
                Me.FaxStatusOperationCompleted = AddressOf Me.OnFaxStatusOperationCompleted
            End If
            ' Starts the status request; results reach FaxStatusCompleted subscribers.
            Me.InvokeAsync("FaxStatus", New Object() {Username, Password, LastTransactionID, MaxItems, TotalCount, ListSize, ResultCode}, Me.FaxStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnFaxStatusOperationCompleted(ByVal arg As Object)
            ' Returns without raising when FaxStatusCompleted has no handlers.
            If (Not (Me.FaxStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the base completion values to FaxStatusCompletedEventArgs unchanged.
                RaiseEvent FaxStatusCompleted(Me, New FaxStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/FaxStatusXML", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FaxStatusXML(ByVal Username As String, ByVal Password As String, ByVal LastTransactionID As Integer, ByVal MaxItems As Integer, ByRef TotalCount As Integer, ByRef ListSize As Integer, ByRef ResultCode As Integer) As String
            ' Same request and output slots as FaxStatus, but slot 0 is a String holding the list
            ' as XML text rather than a deserialized array.
            Dim results() As Object = Me.Invoke("FaxStatusXML", New Object() {Username, Password, LastTransactionID, MaxItems, TotalCount, ListSize, ResultCode})
            TotalCount = CType(results(1),Integer)
            ListSize = CType(results(2),Integer)
            ResultCode = CType(results(3),Integer)
            ' Converts slot 0 to String; parsing the XML is left to the caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginFaxStatusXML(ByVal Username As String, ByVal Password As String, ByVal LastTransactionID As Integer, ByVal MaxItems As Integer, ByVal TotalCount As Integer, ByVal ListSize As Integer, ByVal ResultCode As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form for FaxStatusXML, with counters sent by value only.
            Return Me.BeginInvoke("FaxStatusXML", New Object() {Username, Password, LastTransactionID, MaxItems, TotalCount, ListSize, ResultCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFaxStatusXML(ByVal asyncResult As System.IAsyncResult, ByRef TotalCount As Integer, ByRef ListSize As Integer, ByRef ResultCode As Integer) As String
            ' Reads the three counters and the XML string from the four slots.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            TotalCount = CType(results(1),Integer)
            ListSize = CType(results(2),Integer)
            ResultCode = CType(results(3),Integer)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FaxStatusXMLAsync(ByVal Username As String, ByVal Password As String, ByVal LastTransactionID As Integer, ByVal MaxItems As Integer, ByVal TotalCount As Integer, ByVal ListSize As Integer, ByVal ResultCode As Integer)
            ' Forwards with Nothing as userState.
            Me.FaxStatusXMLAsync(Username, Password, LastTransactionID, MaxItems, TotalCount, ListSize, ResultCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FaxStatusXMLAsync(ByVal Username As String, ByVal Password As String, ByVal LastTransactionID As Integer, ByVal MaxItems As Integer, ByVal TotalCount As Integer, ByVal ListSize As Integer, ByVal ResultCode As Integer, ByVal userState As Object)
            ' Creates the FaxStatusXML completion delegate on first use.
            If (Me.FaxStatusXMLOperationCompleted Is Nothing) Then
                Me.FaxStatusXMLOperationCompleted = AddressOf Me.OnFaxStatusXMLOperationCompleted
            End If
            ' Starts the request; the XML string and counters arrive through
            ' FaxStatusXMLCompleted.
            Me.InvokeAsync("FaxStatusXML", New Object() {Username, Password, LastTransactionID, MaxItems, TotalCount, ListSize, ResultCode}, Me.FaxStatusXMLOperationCompleted, userState)
        End Sub
        
        Private Sub OnFaxStatusXMLOperationCompleted(ByVal arg As Object)
            ' Skips work when FaxStatusXMLCompleted has no handlers.
            If (Not (Me.FaxStatusXMLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the completion values into FaxStatusXMLCompletedEventArgs.
                RaiseEvent FaxStatusXMLCompleted(Me, New FaxStatusXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/GetFaxImage", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFaxImage(ByVal Username As String, ByVal Password As String, ByVal TransactionID As Long, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByRef Image() As Byte) As Long
            ' Image is ByRef: whatever array is passed goes out in the request as base64, and the
            ' returned bytes arrive in results(1). TransactionID is a Long, unlike the Integer
            ' transaction values the status operations take.
            Dim results() As Object = Me.Invoke("GetFaxImage", New Object() {Username, Password, TransactionID, Image})
            ' Replaces the caller's array reference with the returned bytes rather than copying
            ' into the existing array.
            Image = CType(results(1),Byte())
            ' The Long return value stays in slot 0, ahead of the image bytes.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFaxImage(ByVal Username As String, ByVal Password As String, ByVal TransactionID As Long, ByVal Image() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form takes Image ByVal; the returned bytes come back through EndGetFaxImage.
            Return Me.BeginInvoke("GetFaxImage", New Object() {Username, Password, TransactionID, Image}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFaxImage(ByVal asyncResult As System.IAsyncResult, ByRef Image() As Byte) As Long
            ' Unpacks the Long from slot 0 and the image bytes from slot 1, assigning the bytes to
            ' the caller's ByRef array.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Image = CType(results(1),Byte())
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFaxImageAsync(ByVal Username As String, ByVal Password As String, ByVal TransactionID As Long, ByVal Image() As Byte)
            ' Forwards with Nothing as userState.
            Me.GetFaxImageAsync(Username, Password, TransactionID, Image, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFaxImageAsync(ByVal Username As String, ByVal Password As String, ByVal TransactionID As Long, ByVal Image() As Byte, ByVal userState As Object)
            ' Creates the GetFaxImage completion delegate on first use.
            If (Me.GetFaxImageOperationCompleted Is Nothing) Then
                Me.GetFaxImageOperationCompleted = AddressOf Me.OnGetFaxImageOperationCompleted
            End If
            ' Starts the image request; the bytes and return value are delivered through
            ' GetFaxImageCompleted.
            Me.InvokeAsync("GetFaxImage", New Object() {Username, Password, TransactionID, Image}, Me.GetFaxImageOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFaxImageOperationCompleted(ByVal arg As Object)
            ' Skips work when GetFaxImageCompleted has no handlers.
            If (Not (Me.GetFaxImageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes both result slots into GetFaxImageCompletedEventArgs through
                ' invokeArgs.Results.
                RaiseEvent GetFaxImageCompleted(Me, New GetFaxImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending Async call started with this userState; calls started through
            ' the short overloads share Nothing as their state.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing returns False without parsing, so a first assignment from an unset Url never
            ' triggers the credential change.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed string, so a bad
            ' address can fail here, inside the Url setter or the constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port is the explicit port, or the scheme's default when none is given, so an https
            ' address without a port gives 443 and fails this test.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
