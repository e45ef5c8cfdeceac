' Exposes a remote SOAP fax service as a client class. Each remote operation gets three parts: a
' blocking method that calls Invoke and casts slots of the returned object array, two Async
' overloads that call InvokeAsync, and a private handler that turns the posted completion into a
' public event. Every call shares the instance's Url, which the constructor reads from application
' settings. Calls also share the default-credential setting, which the shadowed Url and
' UseDefaultCredentials properties keep in step with whether the endpoint is a localhost address
' on a high port. Reply arrays always put the return value in slot 0 and the ByRef parameters in
' later slots, in declaration order. The upload methods are linked by a string: StartFileUpload
' writes back a session value, and UploadFileChunk and CancelFileUpload take it in place of a user
' name and password.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsinterfax
    
    ''' <summary>
    ''' The binding attribute ties every SoapDocumentMethod below to one named SOAP binding and XML
    ''' namespace, so a changed action or namespace must be edited in both the class attribute and
    ''' the method attributes. DebuggerStepThrough makes the debugger step over these wrappers.
    ''' Inheriting SoapHttpClientProtocol supplies Invoke, InvokeAsync, CancelAsync and the
    ''' credential, timeout and proxy settings that every call on the instance shares.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="InterFaxSoap", [Namespace]:="http://www.interfax.cc")>  _
    Public Class InterFax
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each OperationCompleted field caches one SendOrPostCallback bound to the matching
        ''' private On...OperationCompleted handler. The Async method creates it on its first use
        ''' and reuses it afterwards, so the field stays Nothing until that operation is first
        ''' called asynchronously.
        ''' </summary>
        Private GetListPPOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPPCardDetailsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPPCardTransactionsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPPCardTransactionsAsByteArrayOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for FaxStatusEx; its event args are the only place the asynchronous path
        ''' exposes TotalCount, ListSize and ResultCode, since the Async overloads take those ByVal.
        ''' </summary>
        Private FaxStatusExOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FaxQuery2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private FaxQueryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FaxStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FaxStatusXMLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendCharFaxOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendfaxOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CancelFaxOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CancelBatchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendfaxExOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendfaxEx_2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private ResendBroadcastFaxOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReSendFaxOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetFaxImage; as with the ByRef Image parameter of the blocking call, the
        ''' image bytes reach an asynchronous caller only through the results carried by this
        ''' completion.
        ''' </summary>
        Private GetFaxImageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private HideFaxOperationCompleted As System.Threading.SendOrPostCallback
        
        Private HideBatchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendWordMailMergeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSupportedFileTypesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsSupportedFileTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for StartFileUpload; for an asynchronous caller it is the only route to the
        ''' session string, which the blocking call instead writes back into its ByRef argument.
        ''' </summary>
        Private StartFileUploadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UploadFileChunkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CancelFileUploadOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has assigned UseDefaultCredentials through this class, or when the
        ''' constructor found a non-local Url. It is False only while default credentials were
        ''' switched on automatically for a local endpoint. The Url setter reads it to decide
        ''' whether it may switch them off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Goes through the shadowed Url setter. MyBase.Url is still unset here, so
            ' IsLocalFileSystemWebService returns False for it and the setter just stores the
            ' value. To target another endpoint, change this setting or assign Url after
            ' construction.
            Me.Url = Global.BelreNo.My.MySettings.Default.BelreNo_wsinterfax_InterFax
            ' Example: a setting whose host is localhost and whose port is 8080 takes this branch.
            ' The same host with no explicit port does not, because the implicit http port is 80.
            ' An unparsable setting throws UriFormatException here, out of the constructor.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigned through the shadowed property, which also sets
                ' useDefaultCredentialsSetExplicitly to True as a side effect.
                Me.UseDefaultCredentials = true
                ' Must come after the line above: it undoes that side effect so the flag marks the
                ' credentials as automatic. That marking is what lets a later change of Url to a
                ' remote host turn them off again.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local endpoint at construction counts as an explicit choice, so later Url
                ' changes never alter UseDefaultCredentials for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that every assignment, the constructor's included, can adjust
        ''' automatic credentials. Code holding the object through a base-class reference reaches
        ''' the base property directly and bypasses this check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current endpoint is local, the credentials
                ' were switched on automatically, and the new endpoint is not local. Example:
                ' built for localhost on port 8080, then pointed at a remote host on port 443, the
                ' check passes and default credentials are dropped; pointed at localhost on port
                ' 9000 instead, they stay on. AndAlso stops at the first False, so the new value
                ' is parsed as a Uri only when the first two hold; if it fails to parse, the
                ' exception leaves Url unchanged.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False. Pointing back at
                    ' localhost later will not turn credentials on again, because only the
                    ' constructor ever sets them automatically.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored in every case, and only after any credential change, so the next call
                ' sees the new address and the matching credential setting together.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property only to record that the caller chose the value, which stops
        ''' the Url setter from overriding that choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Set on every assignment, whether True or False and even when the value is
                ' unchanged; any assignment counts as explicit.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event GetListPPCompleted As GetListPPCompletedEventHandler
        
        '''<remarks/>
        Public Event GetPPCardDetailsCompleted As GetPPCardDetailsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetPPCardTransactionsCompleted As GetPPCardTransactionsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetPPCardTransactionsAsByteArrayCompleted As GetPPCardTransactionsAsByteArrayCompletedEventHandler
        
        '''<remarks/>
        Public Event FaxStatusExCompleted As FaxStatusExCompletedEventHandler
        
        '''<remarks/>
        Public Event FaxQuery2Completed As FaxQuery2CompletedEventHandler
        
        '''<remarks/>
        Public Event FaxQueryCompleted As FaxQueryCompletedEventHandler
        
        '''<remarks/>
        Public Event FaxStatusCompleted As FaxStatusCompletedEventHandler
        
        '''<remarks/>
        Public Event FaxStatusXMLCompleted As FaxStatusXMLCompletedEventHandler
        
        '''<remarks/>
        Public Event SendCharFaxCompleted As SendCharFaxCompletedEventHandler
        
        '''<remarks/>
        Public Event SendfaxCompleted As SendfaxCompletedEventHandler
        
        '''<remarks/>
        Public Event CancelFaxCompleted As CancelFaxCompletedEventHandler
        
        '''<remarks/>
        Public Event CancelBatchCompleted As CancelBatchCompletedEventHandler
        
        '''<remarks/>
        Public Event SendfaxExCompleted As SendfaxExCompletedEventHandler
        
        '''<remarks/>
        Public Event SendfaxEx_2Completed As SendfaxEx_2CompletedEventHandler
        
        '''<remarks/>
        Public Event ResendBroadcastFaxCompleted As ResendBroadcastFaxCompletedEventHandler
        
        '''<remarks/>
        Public Event ReSendFaxCompleted As ReSendFaxCompletedEventHandler
        
        '''<remarks/>
        Public Event GetFaxImageCompleted As GetFaxImageCompletedEventHandler
        
        '''<remarks/>
        Public Event HideFaxCompleted As HideFaxCompletedEventHandler
        
        '''<remarks/>
        Public Event HideBatchCompleted As HideBatchCompletedEventHandler
        
        '''<remarks/>
        Public Event SendWordMailMergeCompleted As SendWordMailMergeCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSupportedFileTypesCompleted As GetSupportedFileTypesCompletedEventHandler
        
        '''<remarks/>
        Public Event IsSupportedFileTypeCompleted As IsSupportedFileTypeCompletedEventHandler
        
        '''<remarks/>
        Public Event StartFileUploadCompleted As StartFileUploadCompletedEventHandler
        
        '''<remarks/>
        Public Event UploadFileChunkCompleted As UploadFileChunkCompletedEventHandler
        
        '''<remarks/>
        Public Event CancelFileUploadCompleted As CancelFileUploadCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/GetListPP", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetListPP(ByVal Username As String, ByVal Password As String) As ListPPResult
            ' Invoke matches this array to this method's parameters by position, writes a wrapped
            ' document/literal request and blocks until the reply arrives. Adding or reordering a
            ' parameter therefore means changing the array to match. A SOAP fault surfaces as
            ' SoapException and a transport failure as WebException, both thrown to the caller.
            Dim results() As Object = Me.Invoke("GetListPP", New Object() {Username, Password})
            ' Slot 0 of the reply holds the deserialised return value. With no ByRef parameters
            ' there are no further slots to read.
            Return CType(results(0),ListPPResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetListPPAsync(ByVal Username As String, ByVal Password As String)
            ' Forwards with a Nothing userState. Without a distinct userState the completion event
            ' cannot tell this call from other pending calls of the same operation, and
            ' CancelAsync has no particular object to name it by.
            Me.GetListPPAsync(Username, Password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetListPPAsync(ByVal Username As String, ByVal Password As String, ByVal userState As Object)
            ' The delegate is built once on first use and stored, so later asynchronous calls of
            ' this operation reuse the same callback object.
            If (Me.GetListPPOperationCompleted Is Nothing) Then
                Me.GetListPPOperationCompleted = AddressOf Me.OnGetListPPOperationCompleted
            End If
            ' InvokeAsync returns at once and the request runs in the background. The cached
            ' callback is posted back through the synchronisation context current at this call, so
            ' a Windows Forms caller receives the event on its UI thread. userState travels
            ' unchanged to the event args.
            Me.InvokeAsync("GetListPP", New Object() {Username, Password}, Me.GetListPPOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs that InvokeAsync posts. Its Results array has the
        ''' same layout as the one Invoke returns, so slot 0 is again the return value.
        ''' </summary>
        Private Sub OnGetListPPOperationCompleted(ByVal arg As Object)
            ' Reads the hidden backing field that Visual Basic creates for the event. With no
            ' subscriber the completion is dropped silently, including any Error, so a caller that
            ' needs to see failures must attach a handler before starting the call.
            If (Not (Me.GetListPPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error carries whatever exception Invoke would have thrown on the blocking path;
                ' Cancelled is set when CancelAsync stopped the call.
                RaiseEvent GetListPPCompleted(Me, New GetListPPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/GetPPCardDetails", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPPCardDetails(ByVal Username As String, ByVal Password As String, ByVal PPCardID As Integer) As PPCardResult
            ' Three request elements in declared order; PPCardID is boxed into the array as an
            ' Integer.
            Dim results() As Object = Me.Invoke("GetPPCardDetails", New Object() {Username, Password, PPCardID})
            ' Slot 0 is the only result, since no parameter is ByRef.
            Return CType(results(0),PPCardResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPPCardDetailsAsync(ByVal Username As String, ByVal Password As String, ByVal PPCardID As Integer)
            ' Convenience overload; passes Nothing as userState.
            Me.GetPPCardDetailsAsync(Username, Password, PPCardID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPPCardDetailsAsync(ByVal Username As String, ByVal Password As String, ByVal PPCardID As Integer, ByVal userState As Object)
            If (Me.GetPPCardDetailsOperationCompleted Is Nothing) Then
                Me.GetPPCardDetailsOperationCompleted = AddressOf Me.OnGetPPCardDetailsOperationCompleted
            End If
            ' PPCardID is boxed into the Object array, so its value is fixed here; later changes
            ' to the caller's variable do not reach the request.
            Me.InvokeAsync("GetPPCardDetails", New Object() {Username, Password, PPCardID}, Me.GetPPCardDetailsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPPCardDetailsOperationCompleted(ByVal arg As Object)
            ' Nothing is built or raised unless GetPPCardDetailsCompleted has at least one
            ' handler.
            If (Not (Me.GetPPCardDetailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPPCardDetailsCompleted(Me, New GetPPCardDetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/GetPPCardTransactions", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPPCardTransactions(ByVal Username As String, ByVal Password As String, ByVal PPCardID As Integer, ByVal FirstResult As Integer, ByVal NumOfResults As Integer) As PPCardTransactions
            ' Five values in fixed order. This class checks neither FirstResult nor NumOfResults,
            ' so zero or negative numbers are sent as given.
            Dim results() As Object = Me.Invoke("GetPPCardTransactions", New Object() {Username, Password, PPCardID, FirstResult, NumOfResults})
            ' Returns a single PPCardTransactions object from slot 0, not an array.
            Return CType(results(0),PPCardTransactions)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPPCardTransactionsAsync(ByVal Username As String, ByVal Password As String, ByVal PPCardID As Integer, ByVal FirstResult As Integer, ByVal NumOfResults As Integer)
            ' Passes Nothing as userState; see the note on GetListPPAsync about distinguishing
            ' concurrent calls.
            Me.GetPPCardTransactionsAsync(Username, Password, PPCardID, FirstResult, NumOfResults, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPPCardTransactionsAsync(ByVal Username As String, ByVal Password As String, ByVal PPCardID As Integer, ByVal FirstResult As Integer, ByVal NumOfResults As Integer, ByVal userState As Object)
            If (Me.GetPPCardTransactionsOperationCompleted Is Nothing) Then
                Me.GetPPCardTransactionsOperationCompleted = AddressOf Me.OnGetPPCardTransactionsOperationCompleted
            End If
            ' The two Integer paging values are boxed here and sent in the same positions as in
            ' the blocking call.
            Me.InvokeAsync("GetPPCardTransactions", New Object() {Username, Password, PPCardID, FirstResult, NumOfResults}, Me.GetPPCardTransactionsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPPCardTransactionsOperationCompleted(ByVal arg As Object)
            ' As with the other handlers, an unobserved failure of this call is discarded.
            If (Not (Me.GetPPCardTransactionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPPCardTransactionsCompleted(Me, New GetPPCardTransactionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/GetPPCardTransactionsAsByteArray", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPPCardTransactionsAsByteArray(ByVal Username As String, ByVal Password As String, ByVal Year As Integer, ByVal Month As Integer) As PPCardTrasnactionsByteArray
            ' Year and Month are plain Integers sent as given; nothing here checks that Month lies
            ' between 1 and 12.
            Dim results() As Object = Me.Invoke("GetPPCardTransactionsAsByteArray", New Object() {Username, Password, Year, Month})
            ' The reply's slot 0 is cast to the declared result type; no other slots exist.
            Return CType(results(0),PPCardTrasnactionsByteArray)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPPCardTransactionsAsByteArrayAsync(ByVal Username As String, ByVal Password As String, ByVal Year As Integer, ByVal Month As Integer)
            ' Passes Nothing as userState.
            Me.GetPPCardTransactionsAsByteArrayAsync(Username, Password, Year, Month, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPPCardTransactionsAsByteArrayAsync(ByVal Username As String, ByVal Password As String, ByVal Year As Integer, ByVal Month As Integer, ByVal userState As Object)
            If (Me.GetPPCardTransactionsAsByteArrayOperationCompleted Is Nothing) Then
                Me.GetPPCardTransactionsAsByteArrayOperationCompleted = AddressOf Me.OnGetPPCardTransactionsAsByteArrayOperationCompleted
            End If
            ' Uses the same four-element layout as the blocking call.
            Me.InvokeAsync("GetPPCardTransactionsAsByteArray", New Object() {Username, Password, Year, Month}, Me.GetPPCardTransactionsAsByteArrayOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPPCardTransactionsAsByteArrayOperationCompleted(ByVal arg As Object)
            ' No event args are created when the event has no subscribers.
            If (Not (Me.GetPPCardTransactionsAsByteArrayCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPPCardTransactionsAsByteArrayCompleted(Me, New GetPPCardTransactionsAsByteArrayCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/FaxStatusEx", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FaxStatusEx(ByVal Username As String, ByVal Password As String, ByVal LastTransactionID As Integer, ByVal MaxItems As Integer, ByRef TotalCount As Integer, ByRef ListSize As Integer, ByRef ResultCode As Integer) As <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> FaxItemEx()
            ' TotalCount, ListSize and ResultCode are ByRef, so their current values also go out
            ' in the request, in the last three positions of the array.
            Dim results() As Object = Me.Invoke("FaxStatusEx", New Object() {Username, Password, LastTransactionID, MaxItems, TotalCount, ListSize, ResultCode})
            ' The reply puts the return value at 0 and the ByRef values at 1, 2 and 3 in
            ' declaration order: TotalCount, ListSize, ResultCode. Reordering these lines or the
            ' parameters would write values into the wrong arguments.
            TotalCount = CType(results(1),Integer)
            ListSize = CType(results(2),Integer)
            ResultCode = CType(results(3),Integer)
            ' The FaxItemEx array may hold any number of items; MaxItems is sent to the service
            ' but not enforced here.
            Return CType(results(0),FaxItemEx())
        End Function
        
        '''<remarks/>
        Public Overloads Sub FaxStatusExAsync(ByVal Username As String, ByVal Password As String, ByVal LastTransactionID As Integer, ByVal MaxItems As Integer, ByVal TotalCount As Integer, ByVal ListSize As Integer, ByVal ResultCode As Integer)
            ' The Async overloads take TotalCount, ListSize and ResultCode ByVal. Their values are
            ' sent, but the replies reach the caller only through the event args, never through
            ' these variables.
            Me.FaxStatusExAsync(Username, Password, LastTransactionID, MaxItems, TotalCount, ListSize, ResultCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FaxStatusExAsync(ByVal Username As String, ByVal Password As String, ByVal LastTransactionID As Integer, ByVal MaxItems As Integer, ByVal TotalCount As Integer, ByVal ListSize As Integer, ByVal ResultCode As Integer, ByVal userState As Object)
            If (Me.FaxStatusExOperationCompleted Is Nothing) Then
                Me.FaxStatusExOperationCompleted = AddressOf Me.OnFaxStatusExOperationCompleted
            End If
            ' Seven values in the same order as the blocking call, so the reply's slot layout is
            ' the same too.
            Me.InvokeAsync("FaxStatusEx", New Object() {Username, Password, LastTransactionID, MaxItems, TotalCount, ListSize, ResultCode}, Me.FaxStatusExOperationCompleted, userState)
        End Sub
        
        Private Sub OnFaxStatusExOperationCompleted(ByVal arg As Object)
            ' A failed status poll with no subscriber leaves no trace.
            If (Not (Me.FaxStatusExCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FaxStatusExCompleted(Me, New FaxStatusExCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/FaxQuery2", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FaxQuery2(ByVal Username As String, ByVal Password As String, ByVal QueryForm As QueryForm, ByVal QueryControl As QueryControl) As FaxQueryResult
            ' QueryForm and QueryControl are object graphs that the XML serializer turns into
            ' nested elements when the request is written; a Nothing argument is sent without
            ' content.
            Dim results() As Object = Me.Invoke("FaxQuery2", New Object() {Username, Password, QueryForm, QueryControl})
            ' Slot 0 holds one FaxQueryResult; no ByRef values follow.
            Return CType(results(0),FaxQueryResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FaxQuery2Async(ByVal Username As String, ByVal Password As String, ByVal QueryForm As QueryForm, ByVal QueryControl As QueryControl)
            ' Passes Nothing as userState.
            Me.FaxQuery2Async(Username, Password, QueryForm, QueryControl, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FaxQuery2Async(ByVal Username As String, ByVal Password As String, ByVal QueryForm As QueryForm, ByVal QueryControl As QueryControl, ByVal userState As Object)
            If (Me.FaxQuery2OperationCompleted Is Nothing) Then
                Me.FaxQuery2OperationCompleted = AddressOf Me.OnFaxQuery2OperationCompleted
            End If
            ' The array holds references to the caller's QueryForm and QueryControl, not copies.
            ' The request body can be written after InvokeAsync returns, so changing those objects
            ' before the completion event can alter what is sent.
            Me.InvokeAsync("FaxQuery2", New Object() {Username, Password, QueryForm, QueryControl}, Me.FaxQuery2OperationCompleted, userState)
        End Sub
        
        Private Sub OnFaxQuery2OperationCompleted(ByVal arg As Object)
            ' Only raises FaxQuery2Completed when a handler is attached.
            If (Not (Me.FaxQuery2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FaxQuery2Completed(Me, New FaxQuery2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/FaxQuery", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FaxQuery(ByVal Username As String, ByVal Password As String, ByVal Verb As String, ByVal VerbData As String, ByVal MaxItems As Integer, ByRef ResultCode As Integer) As <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> FaxItemEx()
            ' ResultCode is the only ByRef parameter, so the reply has two slots: the FaxItemEx
            ' array at 0 and ResultCode at 1. Verb and VerbData are passed through as plain
            ' strings without checking.
            Dim results() As Object = Me.Invoke("FaxQuery", New Object() {Username, Password, Verb, VerbData, MaxItems, ResultCode})
            ' Read before the return value so the caller's ResultCode is updated whenever the call
            ' returns normally.
            ResultCode = CType(results(1),Integer)
            Return CType(results(0),FaxItemEx())
        End Function
        
        '''<remarks/>
        Public Overloads Sub FaxQueryAsync(ByVal Username As String, ByVal Password As String, ByVal Verb As String, ByVal VerbData As String, ByVal MaxItems As Integer, ByVal ResultCode As Integer)
            ' Passes Nothing as userState; ResultCode is sent by value here and cannot be updated
            ' in the caller.
            Me.FaxQueryAsync(Username, Password, Verb, VerbData, MaxItems, ResultCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FaxQueryAsync(ByVal Username As String, ByVal Password As String, ByVal Verb As String, ByVal VerbData As String, ByVal MaxItems As Integer, ByVal ResultCode As Integer, ByVal userState As Object)
            If (Me.FaxQueryOperationCompleted Is Nothing) Then
                Me.FaxQueryOperationCompleted = AddressOf Me.OnFaxQueryOperationCompleted
            End If
            ' Six values; the reply in the event args carries ResultCode at slot 1, as in the
            ' blocking call.
            Me.InvokeAsync("FaxQuery", New Object() {Username, Password, Verb, VerbData, MaxItems, ResultCode}, Me.FaxQueryOperationCompleted, userState)
        End Sub
        
        Private Sub OnFaxQueryOperationCompleted(ByVal arg As Object)
            ' Completion is dropped when FaxQueryCompleted has no handlers.
            If (Not (Me.FaxQueryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FaxQueryCompleted(Me, New FaxQueryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/FaxStatus", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FaxStatus(ByVal Username As String, ByVal Password As String, ByVal LastTransactionID As Integer, ByVal MaxItems As Integer, ByRef TotalCount As Integer, ByRef ListSize As Integer, ByRef ResultCode As Integer) As <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> FaxItem()
            ' Same request shape as FaxStatusEx, but the reply's slot 0 is a FaxItem array rather
            ' than FaxItemEx.
            Dim results() As Object = Me.Invoke("FaxStatus", New Object() {Username, Password, LastTransactionID, MaxItems, TotalCount, ListSize, ResultCode})
            ' Slots 1 to 3 map to TotalCount, ListSize and ResultCode in that order, as in
            ' FaxStatusEx.
            TotalCount = CType(results(1),Integer)
            ListSize = CType(results(2),Integer)
            ResultCode = CType(results(3),Integer)
            ' Cast last; the three ByRef values are already written back by this point.
            Return CType(results(0),FaxItem())
        End Function
        
        '''<remarks/>
        Public Overloads Sub FaxStatusAsync(ByVal Username As String, ByVal Password As String, ByVal LastTransactionID As Integer, ByVal MaxItems As Integer, ByVal TotalCount As Integer, ByVal ListSize As Integer, ByVal ResultCode As Integer)
            ' Passes Nothing as userState.
            Me.FaxStatusAsync(Username, Password, LastTransactionID, MaxItems, TotalCount, ListSize, ResultCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FaxStatusAsync(ByVal Username As String, ByVal Password As String, ByVal LastTransactionID As Integer, ByVal MaxItems As Integer, ByVal TotalCount As Integer, ByVal ListSize As Integer, ByVal ResultCode As Integer, ByVal userState As Object)
            If (Me.FaxStatusOperationCompleted Is Nothing) Then
                Me.FaxStatusOperationCompleted = AddressOf Me.OnFaxStatusOperationCompleted
            End If
            ' ByVal copies of the three counters are sent; their replies return only inside the
            ' event args.
            Me.InvokeAsync("FaxStatus", New Object() {Username, Password, LastTransactionID, MaxItems, TotalCount, ListSize, ResultCode}, Me.FaxStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnFaxStatusOperationCompleted(ByVal arg As Object)
            ' No subscriber means no event and no visible error.
            If (Not (Me.FaxStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FaxStatusCompleted(Me, New FaxStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/FaxStatusXML", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FaxStatusXML(ByVal Username As String, ByVal Password As String, ByVal LastTransactionID As Integer, ByVal MaxItems As Integer, ByRef TotalCount As Integer, ByRef ListSize As Integer, ByRef ResultCode As Integer) As String
            ' Same request and ByRef layout as FaxStatus; only the return type differs.
            Dim results() As Object = Me.Invoke("FaxStatusXML", New Object() {Username, Password, LastTransactionID, MaxItems, TotalCount, ListSize, ResultCode})
            ' Slots 1 to 3 again map to TotalCount, ListSize and ResultCode.
            TotalCount = CType(results(1),Integer)
            ListSize = CType(results(2),Integer)
            ResultCode = CType(results(3),Integer)
            ' The return value is a plain String taken from slot 0 and is not parsed here; any
            ' structure in it must be read by the caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FaxStatusXMLAsync(ByVal Username As String, ByVal Password As String, ByVal LastTransactionID As Integer, ByVal MaxItems As Integer, ByVal TotalCount As Integer, ByVal ListSize As Integer, ByVal ResultCode As Integer)
            ' Passes Nothing as userState.
            Me.FaxStatusXMLAsync(Username, Password, LastTransactionID, MaxItems, TotalCount, ListSize, ResultCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FaxStatusXMLAsync(ByVal Username As String, ByVal Password As String, ByVal LastTransactionID As Integer, ByVal MaxItems As Integer, ByVal TotalCount As Integer, ByVal ListSize As Integer, ByVal ResultCode As Integer, ByVal userState As Object)
            If (Me.FaxStatusXMLOperationCompleted Is Nothing) Then
                Me.FaxStatusXMLOperationCompleted = AddressOf Me.OnFaxStatusXMLOperationCompleted
            End If
            ' Layout matches the blocking call, so slot 0 in the event args' results is the
            ' String.
            Me.InvokeAsync("FaxStatusXML", New Object() {Username, Password, LastTransactionID, MaxItems, TotalCount, ListSize, ResultCode}, Me.FaxStatusXMLOperationCompleted, userState)
        End Sub
        
        Private Sub OnFaxStatusXMLOperationCompleted(ByVal arg As Object)
            ' Raised only when a handler is attached.
            If (Not (Me.FaxStatusXMLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FaxStatusXMLCompleted(Me, New FaxStatusXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/SendCharFax", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendCharFax(ByVal Username As String, ByVal Password As String, ByVal FaxNumber As String, ByVal Data As String, ByVal FileType As String) As Long
            ' Data is a String sent as ordinary XML text, unlike Sendfax, whose FileData goes out
            ' as base64-encoded bytes.
            Dim results() As Object = Me.Invoke("SendCharFax", New Object() {Username, Password, FaxNumber, Data, FileType})
            ' The Long from slot 0 is returned unchanged; this class gives no meaning to its
            ' value.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendCharFaxAsync(ByVal Username As String, ByVal Password As String, ByVal FaxNumber As String, ByVal Data As String, ByVal FileType As String)
            ' Passes Nothing as userState.
            Me.SendCharFaxAsync(Username, Password, FaxNumber, Data, FileType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendCharFaxAsync(ByVal Username As String, ByVal Password As String, ByVal FaxNumber As String, ByVal Data As String, ByVal FileType As String, ByVal userState As Object)
            If (Me.SendCharFaxOperationCompleted Is Nothing) Then
                Me.SendCharFaxOperationCompleted = AddressOf Me.OnSendCharFaxOperationCompleted
            End If
            ' Five values in the same order as the blocking call.
            Me.InvokeAsync("SendCharFax", New Object() {Username, Password, FaxNumber, Data, FileType}, Me.SendCharFaxOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendCharFaxOperationCompleted(ByVal arg As Object)
            ' No handler means the returned Long is discarded.
            If (Not (Me.SendCharFaxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendCharFaxCompleted(Me, New SendCharFaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/Sendfax", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Sendfax(ByVal Username As String, ByVal Password As String, ByVal FaxNumber As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FileData() As Byte, ByVal FileType As String) As Long
            ' The base64Binary attribute makes the serializer encode FileData as base64 text,
            ' which is four characters per three bytes. A 3,000,000-byte file therefore sends
            ' about 4,000,000 characters, and the whole request is built in one message.
            Dim results() As Object = Me.Invoke("Sendfax", New Object() {Username, Password, FaxNumber, FileData, FileType})
            ' Returns the Long from slot 0; the other send and resend methods below also return a
            ' Long.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendfaxAsync(ByVal Username As String, ByVal Password As String, ByVal FaxNumber As String, ByVal FileData() As Byte, ByVal FileType As String)
            ' Passes Nothing as userState.
            Me.SendfaxAsync(Username, Password, FaxNumber, FileData, FileType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendfaxAsync(ByVal Username As String, ByVal Password As String, ByVal FaxNumber As String, ByVal FileData() As Byte, ByVal FileType As String, ByVal userState As Object)
            If (Me.SendfaxOperationCompleted Is Nothing) Then
                Me.SendfaxOperationCompleted = AddressOf Me.OnSendfaxOperationCompleted
            End If
            ' FileData is stored by reference in the array; altering the caller's buffer before
            ' the request is written can change what is sent.
            Me.InvokeAsync("Sendfax", New Object() {Username, Password, FaxNumber, FileData, FileType}, Me.SendfaxOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendfaxOperationCompleted(ByVal arg As Object)
            ' Raised only when SendfaxCompleted has a subscriber.
            If (Not (Me.SendfaxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendfaxCompleted(Me, New SendfaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/CancelFax", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelFax(ByVal Username As String, ByVal Password As String, ByVal TransactionID As Integer) As Integer
            ' TransactionID is an Integer here, while ReSendFax and GetFaxImage take a Long. With
            ' Option Strict Off, passing a Long value outside the Integer range converts
            ' implicitly and throws OverflowException.
            Dim results() As Object = Me.Invoke("CancelFax", New Object() {Username, Password, TransactionID})
            ' The Integer from slot 0 is returned as is.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CancelFaxAsync(ByVal Username As String, ByVal Password As String, ByVal TransactionID As Integer)
            ' Passes Nothing as userState.
            Me.CancelFaxAsync(Username, Password, TransactionID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CancelFaxAsync(ByVal Username As String, ByVal Password As String, ByVal TransactionID As Integer, ByVal userState As Object)
            If (Me.CancelFaxOperationCompleted Is Nothing) Then
                Me.CancelFaxOperationCompleted = AddressOf Me.OnCancelFaxOperationCompleted
            End If
            ' Three values, the same as the blocking call.
            Me.InvokeAsync("CancelFax", New Object() {Username, Password, TransactionID}, Me.CancelFaxOperationCompleted, userState)
        End Sub
        
        Private Sub OnCancelFaxOperationCompleted(ByVal arg As Object)
            ' No subscriber, no event.
            If (Not (Me.CancelFaxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CancelFaxCompleted(Me, New CancelFaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/CancelBatch", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelBatch(ByVal Username As String, ByVal Password As String, ByVal ParentTransactionID As Integer) As Integer
            ' ParentTransactionID is an Integer here but a Long in ResendBroadcastFax, so the same
            ' narrowing and overflow rule as CancelFax applies when passing a Long.
            Dim results() As Object = Me.Invoke("CancelBatch", New Object() {Username, Password, ParentTransactionID})
            ' Integer result from slot 0.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CancelBatchAsync(ByVal Username As String, ByVal Password As String, ByVal ParentTransactionID As Integer)
            ' Passes Nothing as userState.
            Me.CancelBatchAsync(Username, Password, ParentTransactionID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CancelBatchAsync(ByVal Username As String, ByVal Password As String, ByVal ParentTransactionID As Integer, ByVal userState As Object)
            If (Me.CancelBatchOperationCompleted Is Nothing) Then
                Me.CancelBatchOperationCompleted = AddressOf Me.OnCancelBatchOperationCompleted
            End If
            ' Same three-element layout as the blocking call.
            Me.InvokeAsync("CancelBatch", New Object() {Username, Password, ParentTransactionID}, Me.CancelBatchOperationCompleted, userState)
        End Sub
        
        Private Sub OnCancelBatchOperationCompleted(ByVal arg As Object)
            ' Only raised when CancelBatchCompleted has handlers.
            If (Not (Me.CancelBatchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CancelBatchCompleted(Me, New CancelBatchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/SendfaxEx", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendfaxEx(ByVal Username As String, ByVal Password As String, ByVal FaxNumbers As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FilesData() As Byte, ByVal FileTypes As String, ByVal FileSizes As String, ByVal Postpone As Date, ByVal IsHighResolution As Boolean, ByVal CSID As String, ByVal Subject As String, ByVal ReplyAddress As String) As Long
            ' All files travel in the single FilesData buffer. FileSizes is a String that this
            ' class passes through without checking it against FilesData.Length. Postpone is a
            ' Date, which cannot be Nothing, so a value is always sent even when left at its
            ' default.
            Dim results() As Object = Me.Invoke("SendfaxEx", New Object() {Username, Password, FaxNumbers, FilesData, FileTypes, FileSizes, Postpone, IsHighResolution, CSID, Subject, ReplyAddress})
            ' Long result from slot 0.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendfaxExAsync(ByVal Username As String, ByVal Password As String, ByVal FaxNumbers As String, ByVal FilesData() As Byte, ByVal FileTypes As String, ByVal FileSizes As String, ByVal Postpone As Date, ByVal IsHighResolution As Boolean, ByVal CSID As String, ByVal Subject As String, ByVal ReplyAddress As String)
            ' Passes Nothing as userState; the eleven other arguments keep their order.
            Me.SendfaxExAsync(Username, Password, FaxNumbers, FilesData, FileTypes, FileSizes, Postpone, IsHighResolution, CSID, Subject, ReplyAddress, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendfaxExAsync(ByVal Username As String, ByVal Password As String, ByVal FaxNumbers As String, ByVal FilesData() As Byte, ByVal FileTypes As String, ByVal FileSizes As String, ByVal Postpone As Date, ByVal IsHighResolution As Boolean, ByVal CSID As String, ByVal Subject As String, ByVal ReplyAddress As String, ByVal userState As Object)
            If (Me.SendfaxExOperationCompleted Is Nothing) Then
                Me.SendfaxExOperationCompleted = AddressOf Me.OnSendfaxExOperationCompleted
            End If
            ' Eleven values in the same order as the blocking call.
            Me.InvokeAsync("SendfaxEx", New Object() {Username, Password, FaxNumbers, FilesData, FileTypes, FileSizes, Postpone, IsHighResolution, CSID, Subject, ReplyAddress}, Me.SendfaxExOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendfaxExOperationCompleted(ByVal arg As Object)
            ' No handler, no event.
            If (Not (Me.SendfaxExCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendfaxExCompleted(Me, New SendfaxExCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/SendfaxEx_2", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendfaxEx_2(ByVal Username As String, ByVal Password As String, ByVal FaxNumbers As String, ByVal Contacts As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal FilesData() As Byte, ByVal FileTypes As String, ByVal FileSizes As String, ByVal Postpone As Date, ByVal RetriesToPerform As Integer, ByVal CSID As String, ByVal PageHeader As String, ByVal JobID As String, ByVal Subject As String, ByVal ReplyAddress As String, ByVal PageSize As String, ByVal PageOrientation As String, ByVal IsHighResolution As Boolean, ByVal IsFineRendering As Boolean) As Long
            ' Eighteen values in fixed order. Contacts sits between FaxNumbers and FilesData and
            ' the two Booleans come last, which differs from SendfaxEx, so arguments cannot be
            ' moved across from SendfaxEx by position.
            Dim results() As Object = Me.Invoke("SendfaxEx_2", New Object() {Username, Password, FaxNumbers, Contacts, FilesData, FileTypes, FileSizes, Postpone, RetriesToPerform, CSID, PageHeader, JobID, Subject, ReplyAddress, PageSize, PageOrientation, IsHighResolution, IsFineRendering})
            ' Long result from slot 0.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendfaxEx_2Async(ByVal Username As String, ByVal Password As String, ByVal FaxNumbers As String, ByVal Contacts As String, ByVal FilesData() As Byte, ByVal FileTypes As String, ByVal FileSizes As String, ByVal Postpone As Date, ByVal RetriesToPerform As Integer, ByVal CSID As String, ByVal PageHeader As String, ByVal JobID As String, ByVal Subject As String, ByVal ReplyAddress As String, ByVal PageSize As String, ByVal PageOrientation As String, ByVal IsHighResolution As Boolean, ByVal IsFineRendering As Boolean)
            ' Passes Nothing as userState after all eighteen arguments.
            Me.SendfaxEx_2Async(Username, Password, FaxNumbers, Contacts, FilesData, FileTypes, FileSizes, Postpone, RetriesToPerform, CSID, PageHeader, JobID, Subject, ReplyAddress, PageSize, PageOrientation, IsHighResolution, IsFineRendering, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendfaxEx_2Async(ByVal Username As String, ByVal Password As String, ByVal FaxNumbers As String, ByVal Contacts As String, ByVal FilesData() As Byte, ByVal FileTypes As String, ByVal FileSizes As String, ByVal Postpone As Date, ByVal RetriesToPerform As Integer, ByVal CSID As String, ByVal PageHeader As String, ByVal JobID As String, ByVal Subject As String, ByVal ReplyAddress As String, ByVal PageSize As String, ByVal PageOrientation As String, ByVal IsHighResolution As Boolean, ByVal IsFineRendering As Boolean, ByVal userState As Object)
            If (Me.SendfaxEx_2OperationCompleted Is Nothing) Then
                Me.SendfaxEx_2OperationCompleted = AddressOf Me.OnSendfaxEx_2OperationCompleted
            End If
            ' Same eighteen-element array as the blocking call; any new parameter must be added in
            ' both places at the same position.
            Me.InvokeAsync("SendfaxEx_2", New Object() {Username, Password, FaxNumbers, Contacts, FilesData, FileTypes, FileSizes, Postpone, RetriesToPerform, CSID, PageHeader, JobID, Subject, ReplyAddress, PageSize, PageOrientation, IsHighResolution, IsFineRendering}, Me.SendfaxEx_2OperationCompleted, userState)
        End Sub
        
        Private Sub OnSendfaxEx_2OperationCompleted(ByVal arg As Object)
            ' Raised only when a handler is attached.
            If (Not (Me.SendfaxEx_2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendfaxEx_2Completed(Me, New SendfaxEx_2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/ResendBroadcastFax", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResendBroadcastFax(ByVal Username As String, ByVal Password As String, ByVal ParentTransactionID As Long, ByVal Subject As String, ByVal SendErrorsOnly As Boolean) As Long
            ' ParentTransactionID is a Long here but an Integer in CancelBatch and HideBatch.
            ' SendErrorsOnly is sent as a Boolean element.
            Dim results() As Object = Me.Invoke("ResendBroadcastFax", New Object() {Username, Password, ParentTransactionID, Subject, SendErrorsOnly})
            ' Long result from slot 0.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ResendBroadcastFaxAsync(ByVal Username As String, ByVal Password As String, ByVal ParentTransactionID As Long, ByVal Subject As String, ByVal SendErrorsOnly As Boolean)
            ' Passes Nothing as userState.
            Me.ResendBroadcastFaxAsync(Username, Password, ParentTransactionID, Subject, SendErrorsOnly, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ResendBroadcastFaxAsync(ByVal Username As String, ByVal Password As String, ByVal ParentTransactionID As Long, ByVal Subject As String, ByVal SendErrorsOnly As Boolean, ByVal userState As Object)
            If (Me.ResendBroadcastFaxOperationCompleted Is Nothing) Then
                Me.ResendBroadcastFaxOperationCompleted = AddressOf Me.OnResendBroadcastFaxOperationCompleted
            End If
            ' Same five-element layout as the blocking call.
            Me.InvokeAsync("ResendBroadcastFax", New Object() {Username, Password, ParentTransactionID, Subject, SendErrorsOnly}, Me.ResendBroadcastFaxOperationCompleted, userState)
        End Sub
        
        Private Sub OnResendBroadcastFaxOperationCompleted(ByVal arg As Object)
            ' No subscriber, no event.
            If (Not (Me.ResendBroadcastFaxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ResendBroadcastFaxCompleted(Me, New ResendBroadcastFaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/ReSendFax", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReSendFax(ByVal Username As String, ByVal Password As String, ByVal TransactionID As Long, ByVal FaxNumber As String) As Long
            ' TransactionID is a Long, matching GetFaxImage but not CancelFax or HideFax.
            Dim results() As Object = Me.Invoke("ReSendFax", New Object() {Username, Password, TransactionID, FaxNumber})
            ' Long result from slot 0.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ReSendFaxAsync(ByVal Username As String, ByVal Password As String, ByVal TransactionID As Long, ByVal FaxNumber As String)
            ' Passes Nothing as userState.
            Me.ReSendFaxAsync(Username, Password, TransactionID, FaxNumber, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ReSendFaxAsync(ByVal Username As String, ByVal Password As String, ByVal TransactionID As Long, ByVal FaxNumber As String, ByVal userState As Object)
            If (Me.ReSendFaxOperationCompleted Is Nothing) Then
                Me.ReSendFaxOperationCompleted = AddressOf Me.OnReSendFaxOperationCompleted
            End If
            ' Four values in the same order as the blocking call.
            Me.InvokeAsync("ReSendFax", New Object() {Username, Password, TransactionID, FaxNumber}, Me.ReSendFaxOperationCompleted, userState)
        End Sub
        
        Private Sub OnReSendFaxOperationCompleted(ByVal arg As Object)
            ' Dropped silently when unobserved.
            If (Not (Me.ReSendFaxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReSendFaxCompleted(Me, New ReSendFaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/GetFaxImage", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFaxImage(ByVal Username As String, ByVal Password As String, ByVal TransactionID As Long, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByRef Image() As Byte) As Long
            ' Image is ByRef, so whatever array the caller passes is also sent, base64-encoded, in
            ' the request. Passing Nothing keeps the request small.
            Dim results() As Object = Me.Invoke("GetFaxImage", New Object() {Username, Password, TransactionID, Image})
            ' Slot 1 replaces the caller's array with the reply's bytes. Slot 0 is a separate
            ' Long, so the image reaches the caller through the parameter, not the return value.
            Image = CType(results(1),Byte())
            ' Returned only after Image has been written back.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFaxImageAsync(ByVal Username As String, ByVal Password As String, ByVal TransactionID As Long, ByVal Image() As Byte)
            ' The Async overloads take Image ByVal; the bytes come back only inside the event
            ' args' results, at slot 1.
            Me.GetFaxImageAsync(Username, Password, TransactionID, Image, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFaxImageAsync(ByVal Username As String, ByVal Password As String, ByVal TransactionID As Long, ByVal Image() As Byte, ByVal userState As Object)
            If (Me.GetFaxImageOperationCompleted Is Nothing) Then
                Me.GetFaxImageOperationCompleted = AddressOf Me.OnGetFaxImageOperationCompleted
            End If
            ' Any array passed as Image here is still sent in the request, as in the blocking
            ' call.
            Me.InvokeAsync("GetFaxImage", New Object() {Username, Password, TransactionID, Image}, Me.GetFaxImageOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFaxImageOperationCompleted(ByVal arg As Object)
            ' Raised only when GetFaxImageCompleted has handlers.
            If (Not (Me.GetFaxImageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFaxImageCompleted(Me, New GetFaxImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/HideFax", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HideFax(ByVal Username As String, ByVal Password As String, ByVal TransactionID As Integer) As Integer
            ' TransactionID is an Integer, as in CancelFax; a Long value must fit the Integer
            ' range or the implicit conversion throws.
            Dim results() As Object = Me.Invoke("HideFax", New Object() {Username, Password, TransactionID})
            ' Integer result from slot 0.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub HideFaxAsync(ByVal Username As String, ByVal Password As String, ByVal TransactionID As Integer)
            ' Passes Nothing as userState.
            Me.HideFaxAsync(Username, Password, TransactionID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub HideFaxAsync(ByVal Username As String, ByVal Password As String, ByVal TransactionID As Integer, ByVal userState As Object)
            If (Me.HideFaxOperationCompleted Is Nothing) Then
                Me.HideFaxOperationCompleted = AddressOf Me.OnHideFaxOperationCompleted
            End If
            ' Three values, the same as the blocking call.
            Me.InvokeAsync("HideFax", New Object() {Username, Password, TransactionID}, Me.HideFaxOperationCompleted, userState)
        End Sub
        
        Private Sub OnHideFaxOperationCompleted(ByVal arg As Object)
            ' No handler, no event.
            If (Not (Me.HideFaxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent HideFaxCompleted(Me, New HideFaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/HideBatch", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HideBatch(ByVal Username As String, ByVal Password As String, ByVal ParentTransactionID As Integer) As Integer
            ' ParentTransactionID is an Integer, as in CancelBatch.
            Dim results() As Object = Me.Invoke("HideBatch", New Object() {Username, Password, ParentTransactionID})
            ' Integer result from slot 0.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub HideBatchAsync(ByVal Username As String, ByVal Password As String, ByVal ParentTransactionID As Integer)
            ' Passes Nothing as userState.
            Me.HideBatchAsync(Username, Password, ParentTransactionID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub HideBatchAsync(ByVal Username As String, ByVal Password As String, ByVal ParentTransactionID As Integer, ByVal userState As Object)
            If (Me.HideBatchOperationCompleted Is Nothing) Then
                Me.HideBatchOperationCompleted = AddressOf Me.OnHideBatchOperationCompleted
            End If
            ' Same layout as the blocking call.
            Me.InvokeAsync("HideBatch", New Object() {Username, Password, ParentTransactionID}, Me.HideBatchOperationCompleted, userState)
        End Sub
        
        Private Sub OnHideBatchOperationCompleted(ByVal arg As Object)
            ' Raised only when observed.
            If (Not (Me.HideBatchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent HideBatchCompleted(Me, New HideBatchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/SendWordMailMerge", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendWordMailMerge(ByVal Username As String, ByVal Password As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Document() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal List() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Options() As Byte) As Long
            ' Three separate byte arrays, each base64-encoded, so the request body is roughly four
            ' thirds of their combined length. For example, documents of 300,000, 60,000 and 3,000
            ' bytes add about 484,000 characters.
            Dim results() As Object = Me.Invoke("SendWordMailMerge", New Object() {Username, Password, Document, List, Options})
            ' Long result from slot 0.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendWordMailMergeAsync(ByVal Username As String, ByVal Password As String, ByVal Document() As Byte, ByVal List() As Byte, ByVal Options() As Byte)
            ' Passes Nothing as userState.
            Me.SendWordMailMergeAsync(Username, Password, Document, List, Options, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendWordMailMergeAsync(ByVal Username As String, ByVal Password As String, ByVal Document() As Byte, ByVal List() As Byte, ByVal Options() As Byte, ByVal userState As Object)
            If (Me.SendWordMailMergeOperationCompleted Is Nothing) Then
                Me.SendWordMailMergeOperationCompleted = AddressOf Me.OnSendWordMailMergeOperationCompleted
            End If
            ' The three arrays are held by reference until the request is written.
            Me.InvokeAsync("SendWordMailMerge", New Object() {Username, Password, Document, List, Options}, Me.SendWordMailMergeOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendWordMailMergeOperationCompleted(ByVal arg As Object)
            ' No subscriber, no event.
            If (Not (Me.SendWordMailMergeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendWordMailMergeCompleted(Me, New SendWordMailMergeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/GetSupportedFileTypes", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSupportedFileTypes() As String
            ' New Object(-1) {} is a zero-length array, because an upper bound of −1 gives no
            ' elements. The request carries only the operation wrapper, with no user name or
            ' password.
            Dim results() As Object = Me.Invoke("GetSupportedFileTypes", New Object(-1) {})
            ' The list comes back as one String in slot 0 and is not split here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSupportedFileTypesAsync()
            ' Passes Nothing as userState.
            Me.GetSupportedFileTypesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSupportedFileTypesAsync(ByVal userState As Object)
            If (Me.GetSupportedFileTypesOperationCompleted Is Nothing) Then
                Me.GetSupportedFileTypesOperationCompleted = AddressOf Me.OnGetSupportedFileTypesOperationCompleted
            End If
            ' Also sends an empty argument array.
            Me.InvokeAsync("GetSupportedFileTypes", New Object(-1) {}, Me.GetSupportedFileTypesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSupportedFileTypesOperationCompleted(ByVal arg As Object)
            ' Raised only when a handler is attached.
            If (Not (Me.GetSupportedFileTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSupportedFileTypesCompleted(Me, New GetSupportedFileTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/IsSupportedFileType", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsSupportedFileType(ByVal FileType As String) As Boolean
            ' Takes no credentials either; the Boolean reply is unboxed from slot 0.
            Dim results() As Object = Me.Invoke("IsSupportedFileType", New Object() {FileType})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IsSupportedFileTypeAsync(ByVal FileType As String)
            ' Passes Nothing as userState.
            Me.IsSupportedFileTypeAsync(FileType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IsSupportedFileTypeAsync(ByVal FileType As String, ByVal userState As Object)
            If (Me.IsSupportedFileTypeOperationCompleted Is Nothing) Then
                Me.IsSupportedFileTypeOperationCompleted = AddressOf Me.OnIsSupportedFileTypeOperationCompleted
            End If
            ' A single-element array holding FileType.
            Me.InvokeAsync("IsSupportedFileType", New Object() {FileType}, Me.IsSupportedFileTypeOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsSupportedFileTypeOperationCompleted(ByVal arg As Object)
            ' No handler, no event.
            If (Not (Me.IsSupportedFileTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IsSupportedFileTypeCompleted(Me, New IsSupportedFileTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/StartFileUpload", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StartFileUpload(ByVal Username As String, ByVal Password As String, ByRef SessionID As String) As Integer
            ' SessionID is ByRef: the value passed in is sent as well, and slot 1 of the reply
            ' replaces it. Slot 0 is the Integer return value, so the session string reaches the
            ' caller only through the parameter.
            Dim results() As Object = Me.Invoke("StartFileUpload", New Object() {Username, Password, SessionID})
            ' Written back before the return value is read; a caller must keep this string for the
            ' chunk and cancel calls, which carry no other identification.
            SessionID = CType(results(1),String)
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub StartFileUploadAsync(ByVal Username As String, ByVal Password As String, ByVal SessionID As String)
            ' SessionID is ByVal in the Async overloads; the new session string is available only
            ' from slot 1 of the event args' results.
            Me.StartFileUploadAsync(Username, Password, SessionID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub StartFileUploadAsync(ByVal Username As String, ByVal Password As String, ByVal SessionID As String, ByVal userState As Object)
            If (Me.StartFileUploadOperationCompleted Is Nothing) Then
                Me.StartFileUploadOperationCompleted = AddressOf Me.OnStartFileUploadOperationCompleted
            End If
            ' Three values, with SessionID in the last position as in the blocking call.
            Me.InvokeAsync("StartFileUpload", New Object() {Username, Password, SessionID}, Me.StartFileUploadOperationCompleted, userState)
        End Sub
        
        Private Sub OnStartFileUploadOperationCompleted(ByVal arg As Object)
            ' Without a handler the session string from this call is lost.
            If (Not (Me.StartFileUploadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent StartFileUploadCompleted(Me, New StartFileUploadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/UploadFileChunk", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadFileChunk(ByVal SessionID As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Chunk() As Byte, ByVal IsLast As Boolean) As Integer
            ' No user name or password is sent: the only identification is SessionID, which in
            ' this class is obtained only from StartFileUpload's ByRef parameter. IsLast is sent
            ' with each chunk, and this class neither counts chunks nor checks that any call set
            ' it.
            Dim results() As Object = Me.Invoke("UploadFileChunk", New Object() {SessionID, Chunk, IsLast})
            ' Integer result from slot 0.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UploadFileChunkAsync(ByVal SessionID As String, ByVal Chunk() As Byte, ByVal IsLast As Boolean)
            ' Passes Nothing as userState. Several chunks started this way run concurrently in no
            ' guaranteed order, so a caller that needs them in sequence should start each one from
            ' the previous completion.
            Me.UploadFileChunkAsync(SessionID, Chunk, IsLast, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UploadFileChunkAsync(ByVal SessionID As String, ByVal Chunk() As Byte, ByVal IsLast As Boolean, ByVal userState As Object)
            If (Me.UploadFileChunkOperationCompleted Is Nothing) Then
                Me.UploadFileChunkOperationCompleted = AddressOf Me.OnUploadFileChunkOperationCompleted
            End If
            ' Chunk is held by reference until the request is written, so reusing one buffer for
            ' the next chunk before this completes can change what is sent.
            Me.InvokeAsync("UploadFileChunk", New Object() {SessionID, Chunk, IsLast}, Me.UploadFileChunkOperationCompleted, userState)
        End Sub
        
        Private Sub OnUploadFileChunkOperationCompleted(ByVal arg As Object)
            ' Raised only when a handler is attached.
            If (Not (Me.UploadFileChunkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UploadFileChunkCompleted(Me, New UploadFileChunkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.interfax.cc/CancelFileUpload", RequestNamespace:="http://www.interfax.cc", ResponseNamespace:="http://www.interfax.cc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelFileUpload(ByVal SessionID As String) As Integer
            ' Sends only the SessionID, as UploadFileChunk does.
            Dim results() As Object = Me.Invoke("CancelFileUpload", New Object() {SessionID})
            ' Integer result from slot 0.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CancelFileUploadAsync(ByVal SessionID As String)
            ' Passes Nothing as userState.
            Me.CancelFileUploadAsync(SessionID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CancelFileUploadAsync(ByVal SessionID As String, ByVal userState As Object)
            If (Me.CancelFileUploadOperationCompleted Is Nothing) Then
                Me.CancelFileUploadOperationCompleted = AddressOf Me.OnCancelFileUploadOperationCompleted
            End If
            ' Single-element array holding SessionID.
            Me.InvokeAsync("CancelFileUpload", New Object() {SessionID}, Me.CancelFileUploadOperationCompleted, userState)
        End Sub
        
        Private Sub OnCancelFileUploadOperationCompleted(ByVal arg As Object)
            ' No subscriber, no event.
            If (Not (Me.CancelFileUploadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CancelFileUploadCompleted(Me, New CancelFileUploadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending asynchronous call started with this same userState object; its
            ' completion then arrives with Cancelled set. Calls started through the overloads
            ' without userState were given Nothing, so they can only be named that way.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for a parseable URL whose host is localhost, in any letter case, and
        ''' whose port is 1024 or above. A literal loopback IP address or a default port does not
        ''' count.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing URL returns False here instead of reaching the Uri constructor.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL throws UriFormatException here, and the exception
            ' escapes to the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port is the explicit port or the scheme's default: http without a port gives 80 and
            ' https gives 443, both below 1024, so those localhost URLs count as non-local.
            ' Example: localhost on port 8080 returns True, and on port 1023 returns False.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
