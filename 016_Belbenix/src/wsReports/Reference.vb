' Provides a SOAP client for a reports web service with two operations, GetReportsList and
' GetCustomReports, each callable synchronously, through a Begin/End pair, or through an Async
' method plus a Completed event. Synchronous and Begin/End calls cast element 0 of the response
' array to an Object array. The Async path hands a lazily created callback to InvokeAsync, and
' that callback wraps the base completion data in a typed args class whose Result throws if the
' call failed or was cancelled. The constructor reads the endpoint from the application instance,
' and the shadowing Url and UseDefaultCredentials properties share a flag that decides whether
' credentials set automatically for a localhost endpoint are dropped when the endpoint changes.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsReports
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="EVRATOR_ReportsSoap", [Namespace]:="http://tempuri.org/EVRATORLogin/EVRATOR_Reports"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Object()))>  _
    Partial Public Class EVRATOR_Reports
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Created on the first GetReportsListAsync call and reused afterwards, so repeated calls
        ''' share one callback delegate per proxy instance.
        ''' </summary>
        Private GetReportsListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazy callback cache, used by GetCustomReportsAsync.
        ''' </summary>
        Private GetCustomReportsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while the constructor has switched on default credentials automatically for a
        ''' localhost URL. A non-local starting URL, or any assignment through
        ''' UseDefaultCredentials, makes it True, and then the Url setter no longer changes
        ''' credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' The endpoint comes from BelreNo.WC_ApplicationManager.ApplicationInstance, so
            ' that instance must exist before this constructor runs.
            Me.Url = BelreNo.WC_ApplicationManager.ApplicationInstance.QuadaTix_wsReports_EVRATOR_Reports
            ' A localhost endpoint on port 1024 or above gets default credentials without the
            ' caller asking for them, and the flag records that they were not chosen explicitly.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other endpoint, credentials stay at the base default and count as
                ' explicit, so later Url changes never alter them.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Tests the current MyBase.Url before it is overwritten, so these two statements
                ' must stay in this order. Example: starting at localhost port 8080 with automatic
                ' credentials, assigning a URL on another host turns UseDefaultCredentials off.
                ' Assigning another localhost URL on a port of 1024 or higher leaves it on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so that this automatic change does not set
                    ' the explicit flag.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Even assigning the current value pins the setting, so from then on the Url
                ' setter leaves it alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event GetReportsListCompleted As GetReportsListCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCustomReportsCompleted As GetCustomReportsCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EVRATORLogin/EVRATOR_Reports/GetReportsList", RequestNamespace:="http://tempuri.org/EVRATORLogin/EVRATOR_Reports", ResponseNamespace:="http://tempuri.org/EVRATORLogin/EVRATOR_Reports", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetReportsList() As Object()
            ' The operation takes no parameters, so an empty array is sent. The call blocks until
            ' the response arrives, and the return value at index 0 is cast to Object(), throwing
            ' InvalidCastException if it is some other type.
            Dim results() As Object = Me.Invoke("GetReportsList", New Object(-1) {})
            Return CType(results(0),Object())
        End Function
        
        '''<remarks/>
        Public Function BeginGetReportsList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The returned IAsyncResult must later be passed to EndGetReportsList to obtain the
            ' result or the call's exception.
            Return Me.BeginInvoke("GetReportsList", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetReportsList(ByVal asyncResult As System.IAsyncResult) As Object()
            ' EndInvoke waits for completion if needed, and a failure of the call is rethrown here
            ' rather than in BeginGetReportsList.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetReportsListAsync()
            Me.GetReportsListAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetReportsListAsync(ByVal userState As Object)
            ' The delegate is created once and reused by every later call on this instance.
            If (Me.GetReportsListOperationCompleted Is Nothing) Then
                Me.GetReportsListOperationCompleted = AddressOf Me.OnGetReportsListOperationCompleted
            End If
            ' userState comes back in the Completed event and is the key CancelAsync uses to find
            ' this call; the overload without it passes Nothing.
            Me.InvokeAsync("GetReportsList", New Object(-1) {}, Me.GetReportsListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetReportsListOperationCompleted(ByVal arg As Object)
            ' Checks the event's backing field. With no handler attached, the outcome of the call,
            ' including any error, goes nowhere.
            If (Not (Me.GetReportsListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is passed on; GetReportsListCompletedEventArgs.Result
                ' reads index 0 from it later.
                RaiseEvent GetReportsListCompleted(Me, New GetReportsListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EVRATORLogin/EVRATOR_Reports/GetCustomReports", RequestNamespace:="http://tempuri.org/EVRATORLogin/EVRATOR_Reports", ResponseNamespace:="http://tempuri.org/EVRATORLogin/EVRATOR_Reports", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomReports(ByVal DirectoryName As String) As Object()
            ' DirectoryName is the only request part; the reply is unwrapped at index 0, as in
            ' GetReportsList.
            Dim results() As Object = Me.Invoke("GetCustomReports", New Object() {DirectoryName})
            Return CType(results(0),Object())
        End Function
        
        '''<remarks/>
        Public Function BeginGetCustomReports(ByVal DirectoryName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pair with EndGetCustomReports, passing it the returned IAsyncResult.
            Return Me.BeginInvoke("GetCustomReports", New Object() {DirectoryName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCustomReports(ByVal asyncResult As System.IAsyncResult) As Object()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCustomReportsAsync(ByVal DirectoryName As String)
            Me.GetCustomReportsAsync(DirectoryName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCustomReportsAsync(ByVal DirectoryName As String, ByVal userState As Object)
            If (Me.GetCustomReportsOperationCompleted Is Nothing) Then
                Me.GetCustomReportsOperationCompleted = AddressOf Me.OnGetCustomReportsOperationCompleted
            End If
            ' Same flow as GetReportsListAsync, but with DirectoryName as the single argument and
            ' its own cached callback.
            Me.InvokeAsync("GetCustomReports", New Object() {DirectoryName}, Me.GetCustomReportsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCustomReportsOperationCompleted(ByVal arg As Object)
            ' Without a handler on GetCustomReportsCompleted, the result is discarded.
            If (Not (Me.GetCustomReportsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCustomReportsCompleted(Me, New GetCustomReportsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending InvokeAsync call registered under the same userState object.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed string makes the Uri constructor throw UriFormatException,
            ' which then propagates out of the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetReportsListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw response values from the completed call; index 0 holds the Object array returned by
        ''' the service.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Object()
            Get
                ' RaiseExceptionIfNecessary runs before any results are read. It throws
                ' InvalidOperationException if the call was cancelled, or a
                ' TargetInvocationException wrapping the call's error if it failed.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Object())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetCustomReportsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw response values for GetCustomReports, with the returned Object array at index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Object()
            Get
                ' Reading Result after a failed or cancelled call throws here instead of returning
                ' data.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Object())
            End Get
        End Property
    End Class
    
End Namespace
