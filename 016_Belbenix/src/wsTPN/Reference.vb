' Client for a remote SOAP card-processing service: it sends one card payment request and returns
' the service's string reply. EVRATOR_TPN inherits SoapHttpClientProtocol and exposes the
' ProcessCard operation three ways: a blocking call, a Begin/End pair and an event-based call. The
' event-based path sends completion through a cached callback that wraps the invocation results in
' ProcessCardCompletedEventArgs and raises ProcessCardCompleted. A flag records whether
' UseDefaultCredentials was chosen by the caller, so changing Url only undoes default credentials
' that the constructor turned on by itself.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsTPN
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="EVRATOR_TPNSoap", [Namespace]:="http://tempuri.org/EVRATORLogin/EVRATOR_TPN")>  _
    Public Class EVRATOR_TPN
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Created on the first event-based call and reused by every later one.
        ''' </summary>
        Private ProcessCardOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while default credentials were switched on automatically for a local
        ''' endpoint; the Url setter reads it before clearing them.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            Me.Url = "https://ws.example/WC_Login/EVRATOR_TPN.asmx"
            ' For example, host localhost on port 8080 counts as local and turns on default
            ' credentials, while port 80 does not because it is below 1024.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base property so that leaving a local address can drop automatically enabled
        ''' default credentials, while keeping a value the caller set.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three must hold: the current address is local, the credentials were not set
                ' explicitly, and the new address is not local.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored only after the check, because the check reads the old address from
                ' MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment, even of the current value, marks the choice as explicit, so the Url
        ''' setter no longer changes it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event ProcessCardCompleted As ProcessCardCompletedEventHandler
        
        ''' <summary>
        ''' Wrapped literal style: the arguments become child elements of one ProcessCard request
        ''' element, in the order of the array passed to Invoke.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EVRATORLogin/EVRATOR_TPN/ProcessCard", RequestNamespace:="http://tempuri.org/EVRATORLogin/EVRATOR_TPN", ResponseNamespace:="http://tempuri.org/EVRATORLogin/EVRATOR_TPN", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProcessCard(ByVal PassKey As String, ByVal VendorCode As String, ByVal TPNKey As String, ByVal CardNum As String, ByVal ExprMonthAndDay As String, ByVal Amount As Decimal, ByVal OrderID As Integer, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal PostalCode As String, ByVal Country As String) As String
            ' Blocks until the reply arrives; the array order must match the operation's parameter
            ' order, and the reply string is the first result.
            Dim results() As Object = Me.Invoke("ProcessCard", New Object() {PassKey, VendorCode, TPNKey, CardNum, ExprMonthAndDay, Amount, OrderID, Address1, Address2, City, State, PostalCode, Country})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Returns at once; pass the returned IAsyncResult to EndProcessCard to get the reply
        ''' string.
        ''' </summary>
        Public Function BeginProcessCard(ByVal PassKey As String, ByVal VendorCode As String, ByVal TPNKey As String, ByVal CardNum As String, ByVal ExprMonthAndDay As String, ByVal Amount As Decimal, ByVal OrderID As Integer, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal PostalCode As String, ByVal Country As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ProcessCard", New Object() {PassKey, VendorCode, TPNKey, CardNum, ExprMonthAndDay, Amount, OrderID, Address1, Address2, City, State, PostalCode, Country}, callback, asyncState)
        End Function
        
        Public Function EndProcessCard(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits if the call has not finished, and surfaces any error from it here instead of
            ' in BeginProcessCard.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ProcessCardAsync(ByVal PassKey As String, ByVal VendorCode As String, ByVal TPNKey As String, ByVal CardNum As String, ByVal ExprMonthAndDay As String, ByVal Amount As Decimal, ByVal OrderID As Integer, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal PostalCode As String, ByVal Country As String)
            ' Passes Nothing as the user state.
            Me.ProcessCardAsync(PassKey, VendorCode, TPNKey, CardNum, ExprMonthAndDay, Amount, OrderID, Address1, Address2, City, State, PostalCode, Country, Nothing)
        End Sub
        
        ''' <summary>
        ''' A distinct userState per call lets CancelAsync target that call and lets handlers tell
        ''' concurrent results apart.
        ''' </summary>
        Public Overloads Sub ProcessCardAsync(ByVal PassKey As String, ByVal VendorCode As String, ByVal TPNKey As String, ByVal CardNum As String, ByVal ExprMonthAndDay As String, ByVal Amount As Decimal, ByVal OrderID As Integer, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal PostalCode As String, ByVal Country As String, ByVal userState As Object)
            If (Me.ProcessCardOperationCompleted Is Nothing) Then
                Me.ProcessCardOperationCompleted = AddressOf Me.OnProcessCardOperationCompleted
            End If
            Me.InvokeAsync("ProcessCard", New Object() {PassKey, VendorCode, TPNKey, CardNum, ExprMonthAndDay, Amount, OrderID, Address1, Address2, City, State, PostalCode, Country}, Me.ProcessCardOperationCompleted, userState)
        End Sub
        
        Private Sub OnProcessCardOperationCompleted(ByVal arg As Object)
            ' ProcessCardCompletedEvent is the backing field Visual Basic creates for the event;
            ' when it is Nothing there are no handlers, so no event args are built.
            If (Not (Me.ProcessCardCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands this callback an InvokeCompletedEventArgs carrying results,
                ' error, cancellation and user state.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ProcessCardCompleted(Me, New ProcessCardCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending event-based call that was started with the same userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Nothing or empty returns False; any other value must be an absolute URI, or the Uri
        ''' constructor throws.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ProcessCardCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw invocation results; Result reads only the first element.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws when the call failed or was cancelled, so Result never returns a value
                ' for an unsuccessful call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
End Namespace
