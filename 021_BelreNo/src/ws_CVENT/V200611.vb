' Wraps a remote SOAP service in a client class: every service operation gets a blocking function,
' two asynchronous overloads and a private completion handler that turns the framework's callback
' into a typed Completed event. A blocking call packs its arguments into an object array in
' declaration order and hands that array, with the operation name, to the inherited Invoke. It
' then casts element 0 of the reply to the declared return type. The asynchronous path goes
' through InvokeAsync with a lazily created callback delegate, and it raises the event only when a
' handler is attached. State shared by all calls on one instance is the endpoint URL, the
' default-credentials setting and the session header object. Every operation except Login sends
' that header with its request and refreshes it from the response.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ws_CVENT
    
    ''' <summary>
    ''' The attributes tie the class to a named SOAP binding, make the debugger step over its
    ''' members and keep design tools on the code view. The XmlInclude entries register the listed
    ''' derived types with XmlSerializer, so instances of them can be written and read where a
    ''' message declares a base type. Without the matching entry, XmlSerializer throws
    ''' InvalidOperationException when it meets an unregistered derived type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="V200611Soap", [Namespace]:="http://api.cvent.com/2006-11"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SurveyDetail)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ProposalAlternateDate)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ProposalEventSpace)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SupplierDetail)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(KeyContactInfo)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AlternateDates)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BaseRFPEventHistoryDetail)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BaseRFPEventInfo))>  _
    Public Class V200611
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Backing store for CventSessionHeaderValue. The SoapHeader attributes on the operations
        ''' name that property, not this field, so the framework reads the property when it builds a
        ''' request and assigns into it when a response carries the header. The field starts as
        ''' Nothing.
        ''' </summary>
        Private cventSessionHeaderValueField As CventSessionHeader
        
        ''' <summary>
        ''' Completion callback for RetrieveAsync. It is created on first use and then reused. The
        ''' same lazily filled field pattern repeats below with one field per operation, so a new
        ''' operation needs its own field, event, handler and async overloads to fit in.
        ''' </summary>
        Private RetrieveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUpdatedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SearchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DescribeGlobalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DescribeCvObjectOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Login's callback field follows the same pattern even though Login itself carries no
        ''' session header; the header attribute, not this field, decides what travels with the
        ''' request.
        ''' </summary>
        Private LoginOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateContactOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateContactOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpsertContactOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateInviteeInternalInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteContactOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ManageContactGroupMembersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ManageDistributionListMembersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateContactGroupOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateDistributionListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateApproverOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteApproverOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateApproverOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateBudgetItemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteBudgetItemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TransferInviteeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckInOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SimpleEventRegistrationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateSurveyAnswerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreatePostEventFeedbackOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ManageUserGroupOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateNoRegEventOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CopyEventOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateRateHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteRateHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateTransactionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateRFPOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ValidateInviteeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SessionRegActionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateConversionRateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteConversionRateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials was chosen by a caller (True) or switched on by
        ''' the constructor for a local endpoint (False). The Url setter reads it to decide whether
        ''' moving away from a local endpoint may turn default credentials back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' The endpoint comes from the application settings entry named here and is assigned
            ' through the shadowing Url property. At this point MyBase.Url is still Nothing, so
            ' the setter's local-to-remote credential test is False and the setter only stores the
            ' value.
            Me.Url = Global.BelreNo.My.MySettings.Default.BelreNo_ws_CVENT_V200611
            ' A localhost endpoint on a port of 1024 or above gets the current Windows
            ' credentials. Any other address keeps the inherited default and marks the setting as
            ' explicit, which stops the Url setter from ever changing it later.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' This must come after the assignment above, because the shadowing
                ' UseDefaultCredentials setter has just set the flag to True. Resetting it marks
                ' the credentials as automatic, so a later switch to a remote Url can withdraw
                ' them.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the inherited value counts as explicit. From then on
                ' the flag stays True, and changing Url never alters UseDefaultCredentials for
                ' this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Session header exchanged with the service on every header-carrying operation. After such
        ''' a call it may hold the object the service sent back rather than the one assigned, so
        ''' read it again instead of keeping the earlier reference. Concurrent asynchronous calls on
        ''' one instance all read and write this same property.
        ''' </summary>
        Public Property CventSessionHeaderValue() As CventSessionHeader
            Get
                Return Me.cventSessionHeaderValueField
            End Get
            Set
                Me.cventSessionHeaderValueField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This property shadows the inherited Url rather than overriding it. The credential logic
        ''' below therefore runs only when the instance is used through the V200611 type; setting
        ''' Url through a SoapHttpClientProtocol reference goes straight to the base property.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are withdrawn only when three things hold: the current
                ' endpoint is local, the constructor enabled the credentials, and the new endpoint
                ' is not local. Example: an instance built for localhost:8080 and then pointed at
                ' a remote host on port 443 drops UseDefaultCredentials from True to False. Had a
                ' caller set the value, or had the old URL been remote, it would stay as it was.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly so the explicit flag stays False.
                    ' Going through the shadowing setter would mark the value as chosen by a
                    ' caller.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new URL is stored whether or not the credentials changed. Moving from a
                ' remote endpoint to a local one does not switch default credentials on; only the
                ' constructor does that.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the inherited property so that any assignment made through this class counts as
        ''' an explicit choice. The Url setter then leaves that choice alone.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Even re-assigning the value the property already had marks it as explicit. After
                ' that, no Url change can alter it.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event RetrieveCompleted As RetrieveCompletedEventHandler
        
        '''<remarks/>
        Public Event GetUpdatedCompleted As GetUpdatedCompletedEventHandler
        
        '''<remarks/>
        Public Event SearchCompleted As SearchCompletedEventHandler
        
        '''<remarks/>
        Public Event DescribeGlobalCompleted As DescribeGlobalCompletedEventHandler
        
        '''<remarks/>
        Public Event DescribeCvObjectCompleted As DescribeCvObjectCompletedEventHandler
        
        '''<remarks/>
        Public Event LoginCompleted As LoginCompletedEventHandler
        
        '''<remarks/>
        Public Event CreateContactCompleted As CreateContactCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateContactCompleted As UpdateContactCompletedEventHandler
        
        '''<remarks/>
        Public Event UpsertContactCompleted As UpsertContactCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateInviteeInternalInfoCompleted As UpdateInviteeInternalInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteContactCompleted As DeleteContactCompletedEventHandler
        
        '''<remarks/>
        Public Event ManageContactGroupMembersCompleted As ManageContactGroupMembersCompletedEventHandler
        
        '''<remarks/>
        Public Event ManageDistributionListMembersCompleted As ManageDistributionListMembersCompletedEventHandler
        
        '''<remarks/>
        Public Event CreateContactGroupCompleted As CreateContactGroupCompletedEventHandler
        
        '''<remarks/>
        Public Event CreateDistributionListCompleted As CreateDistributionListCompletedEventHandler
        
        '''<remarks/>
        Public Event CreateApproverCompleted As CreateApproverCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteApproverCompleted As DeleteApproverCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateApproverCompleted As UpdateApproverCompletedEventHandler
        
        '''<remarks/>
        Public Event CreateBudgetItemCompleted As CreateBudgetItemCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteBudgetItemCompleted As DeleteBudgetItemCompletedEventHandler
        
        '''<remarks/>
        Public Event TransferInviteeCompleted As TransferInviteeCompletedEventHandler
        
        '''<remarks/>
        Public Event CheckInCompleted As CheckInCompletedEventHandler
        
        '''<remarks/>
        Public Event SimpleEventRegistrationCompleted As SimpleEventRegistrationCompletedEventHandler
        
        '''<remarks/>
        Public Event SendEmailCompleted As SendEmailCompletedEventHandler
        
        '''<remarks/>
        Public Event CreateUserCompleted As CreateUserCompletedEventHandler
        
        '''<remarks/>
        Public Event CreateSurveyAnswerCompleted As CreateSurveyAnswerCompletedEventHandler
        
        '''<remarks/>
        Public Event CreatePostEventFeedbackCompleted As CreatePostEventFeedbackCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateUserCompleted As UpdateUserCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteUserCompleted As DeleteUserCompletedEventHandler
        
        '''<remarks/>
        Public Event ManageUserGroupCompleted As ManageUserGroupCompletedEventHandler
        
        '''<remarks/>
        Public Event CreateNoRegEventCompleted As CreateNoRegEventCompletedEventHandler
        
        '''<remarks/>
        Public Event CopyEventCompleted As CopyEventCompletedEventHandler
        
        '''<remarks/>
        Public Event CreateRateHistoryCompleted As CreateRateHistoryCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteRateHistoryCompleted As DeleteRateHistoryCompletedEventHandler
        
        '''<remarks/>
        Public Event CreateTransactionCompleted As CreateTransactionCompletedEventHandler
        
        '''<remarks/>
        Public Event CreateRFPCompleted As CreateRFPCompletedEventHandler
        
        '''<remarks/>
        Public Event ValidateInviteeCompleted As ValidateInviteeCompletedEventHandler
        
        '''<remarks/>
        Public Event SessionRegActionCompleted As SessionRegActionCompletedEventHandler
        
        '''<remarks/>
        Public Event CreateConversionRateCompleted As CreateConversionRateCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteConversionRateCompleted As DeleteConversionRateCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/Retrieve", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Retrieve(ByVal ObjectType As CvObjectType, <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute("Id", IsNullable:=false)> ByVal Ids() As String) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> CvObject()
            ' Invoke finds the method of this class named by the string, serializes the array
            ' elements in order as the wrapped parameters ObjectType and Ids, and adds the session
            ' header. It then blocks until the reply arrives and returns the return value as
            ' element 0. A SOAP fault surfaces as a SoapException and a transport failure as a
            ' WebException; neither is caught here.
            Dim results() As Object = Me.Invoke("Retrieve", New Object() {ObjectType, Ids})
            ' Element 0 holds the deserialized object array. If it is Nothing, the cast also gives
            ' Nothing rather than an empty array, so callers should test for both.
            Return CType(results(0),CvObject())
        End Function
        
        '''<remarks/>
        Public Overloads Sub RetrieveAsync(ByVal ObjectType As CvObjectType, ByVal Ids() As String)
            ' Forwards with Nothing as the user state. The completion args then carry Nothing as
            ' UserState, so concurrent Retrieve calls started this way cannot be told apart in the
            ' handler.
            Me.RetrieveAsync(ObjectType, Ids, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RetrieveAsync(ByVal ObjectType As CvObjectType, ByVal Ids() As String, ByVal userState As Object)
            ' The callback delegate is created on the first asynchronous Retrieve and reused
            ' afterwards. An instance that only makes blocking calls never allocates it.
            If (Me.RetrieveOperationCompleted Is Nothing) Then
                Me.RetrieveOperationCompleted = AddressOf Me.OnRetrieveOperationCompleted
            End If
            ' InvokeAsync returns at once. It serializes the same argument array the blocking call
            ' would, sends the request in the background, and later calls
            ' OnRetrieveOperationCompleted through the synchronization context captured here. In a
            ' UI application the event therefore arrives on the thread that started the call.
            Me.InvokeAsync("Retrieve", New Object() {ObjectType, Ids}, Me.RetrieveOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveOperationCompleted(ByVal arg As Object)
            ' RetrieveCompletedEvent is the hidden delegate field Visual Basic creates for the
            ' RetrieveCompleted event. When no handler is attached, nothing is built or raised,
            ' and an error from that call is not reported anywhere.
            If (Not (Me.RetrieveCompletedEvent) Is Nothing) Then
                ' The framework passes its InvokeCompletedEventArgs typed as Object. It carries
                ' the results array, any exception, the cancellation flag and the caller's state
                ' object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The four values pass through unchanged into RetrieveCompletedEventArgs, with
                ' this proxy as the sender.
                RaiseEvent RetrieveCompleted(Me, New RetrieveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/GetUpdated", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUpdated(ByVal ObjectType As CvObjectType, ByVal StartDate As Date, ByVal EndDate As Date) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute("Id", IsNullable:=false)> String()
            ' Sends the object type and the two dates as positional parameters. XmlSerializer
            ' writes each Date as an xs:dateTime whose offset depends on its DateTimeKind, so a
            ' Local and a Utc value with the same clock reading describe different instants on the
            ' wire.
            Dim results() As Object = Me.Invoke("GetUpdated", New Object() {ObjectType, StartDate, EndDate})
            ' The reply is a list of strings, each array item named Id. That is the same item name
            ' and type that Retrieve's Ids parameter uses, so the array can be passed on to
            ' Retrieve.
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetUpdatedAsync(ByVal ObjectType As CvObjectType, ByVal StartDate As Date, ByVal EndDate As Date)
            ' Date parameters are value types and cannot be omitted; this overload only supplies
            ' Nothing for the user state.
            Me.GetUpdatedAsync(ObjectType, StartDate, EndDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetUpdatedAsync(ByVal ObjectType As CvObjectType, ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            If (Me.GetUpdatedOperationCompleted Is Nothing) Then
                Me.GetUpdatedOperationCompleted = AddressOf Me.OnGetUpdatedOperationCompleted
            End If
            ' The Date values are boxed into the array here, so changing the caller's variables
            ' afterwards does not affect the pending request.
            Me.InvokeAsync("GetUpdated", New Object() {ObjectType, StartDate, EndDate}, Me.GetUpdatedOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUpdatedOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUpdatedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Multiple handlers attached to GetUpdatedCompleted are called in the order they
                ' were added, all with the same args object.
                RaiseEvent GetUpdatedCompleted(Me, New GetUpdatedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/Search", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Search(ByVal ObjectType As CvObjectType, <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")> ByVal CvSearchObject As CvSearch) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute("Id", IsNullable:=false)> String()
            ' ObjectType goes first, matching the declared parameter order that Invoke relies on.
            ' The CvSearch object is written in the schema namespace named by its XmlElement
            ' attribute rather than in the request namespace.
            Dim results() As Object = Me.Invoke("Search", New Object() {ObjectType, CvSearchObject})
            ' Like GetUpdated, a search yields matching Id strings, not the objects themselves.
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub SearchAsync(ByVal ObjectType As CvObjectType, ByVal CvSearchObject As CvSearch)
            ' Passes Nothing as user state. A search started this way cannot be targeted on its
            ' own by CancelAsync with a distinct state object.
            Me.SearchAsync(ObjectType, CvSearchObject, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SearchAsync(ByVal ObjectType As CvObjectType, ByVal CvSearchObject As CvSearch, ByVal userState As Object)
            If (Me.SearchOperationCompleted Is Nothing) Then
                Me.SearchOperationCompleted = AddressOf Me.OnSearchOperationCompleted
            End If
            ' The CvSearch reference, not a copy, goes into the array, so changing its fields
            ' before the request is serialized may change what is sent.
            Me.InvokeAsync("Search", New Object() {ObjectType, CvSearchObject}, Me.SearchOperationCompleted, userState)
        End Sub
        
        Private Sub OnSearchOperationCompleted(ByVal arg As Object)
            ' Subscribe to SearchCompleted before calling SearchAsync; a reply that arrives before
            ' a handler is attached is not kept for later subscribers.
            If (Not (Me.SearchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SearchCompleted(Me, New SearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/DescribeGlobal", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DescribeGlobal() As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")> DescribeGlobalResult
            ' New Object(-1) {} is an array whose upper bound is -1, so it has zero elements; the
            ' operation takes no parameters and the request body holds only the wrapper element.
            Dim results() As Object = Me.Invoke("DescribeGlobal", New Object(-1) {})
            ' The single return value is cast to DescribeGlobalResult. If element 0 holds another
            ' type, CType throws InvalidCastException even with Option Strict Off.
            Return CType(results(0),DescribeGlobalResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DescribeGlobalAsync()
            ' Forwards to the overload that takes a state object, passing Nothing.
            Me.DescribeGlobalAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DescribeGlobalAsync(ByVal userState As Object)
            If (Me.DescribeGlobalOperationCompleted Is Nothing) Then
                Me.DescribeGlobalOperationCompleted = AddressOf Me.OnDescribeGlobalOperationCompleted
            End If
            ' A fresh empty argument array is built for every asynchronous call, just as in the
            ' blocking version.
            Me.InvokeAsync("DescribeGlobal", New Object(-1) {}, Me.DescribeGlobalOperationCompleted, userState)
        End Sub
        
        Private Sub OnDescribeGlobalOperationCompleted(ByVal arg As Object)
            If (Not (Me.DescribeGlobalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives DescribeGlobalCompletedEventArgs built from the framework's
                ' four values; the proxy is the sender.
                RaiseEvent DescribeGlobalCompleted(Me, New DescribeGlobalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/DescribeCvObject", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DescribeCvObject(<System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")> ByVal ObjectTypes() As CvObjectType) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> DescribeCvObjectResult()
            ' The whole ObjectTypes array is one parameter, hence a one-element argument array.
            ' The XmlArray attribute on the parameter places it in the schema namespace, and
            ' XmlSerializer writes each enum value by its XML name rather than its number.
            Dim results() As Object = Me.Invoke("DescribeCvObject", New Object() {ObjectTypes})
            ' One DescribeCvObjectResult item comes back per array entry in the reply; how these
            ' line up with the requested types is decided by the service, since this code only
            ' casts.
            Return CType(results(0),DescribeCvObjectResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub DescribeCvObjectAsync(ByVal ObjectTypes() As CvObjectType)
            ' Forwards the type array unchanged with a Nothing user state.
            Me.DescribeCvObjectAsync(ObjectTypes, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DescribeCvObjectAsync(ByVal ObjectTypes() As CvObjectType, ByVal userState As Object)
            If (Me.DescribeCvObjectOperationCompleted Is Nothing) Then
                Me.DescribeCvObjectOperationCompleted = AddressOf Me.OnDescribeCvObjectOperationCompleted
            End If
            ' The array reference goes into the argument array as is; the caller should not modify
            ' it until the completion event fires.
            Me.InvokeAsync("DescribeCvObject", New Object() {ObjectTypes}, Me.DescribeCvObjectOperationCompleted, userState)
        End Sub
        
        Private Sub OnDescribeCvObjectOperationCompleted(ByVal arg As Object)
            If (Not (Me.DescribeCvObjectCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the synchronization context captured when DescribeCvObjectAsync was
                ' called.
                RaiseEvent DescribeCvObjectCompleted(Me, New DescribeCvObjectCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/Login", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Login(ByVal AccountNumber As String, ByVal UserName As String, ByVal Password As String) As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")> LoginResult
            ' Login has no SoapHeader attribute, unlike every other operation here.
            ' CventSessionHeaderValue is neither sent with this request nor updated from its
            ' response, whatever it currently holds.
            Dim results() As Object = Me.Invoke("Login", New Object() {AccountNumber, UserName, Password})
            ' The LoginResult is returned as is. Nothing from it is copied into
            ' CventSessionHeaderValue, so setting that property is left to the caller.
            Return CType(results(0),LoginResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoginAsync(ByVal AccountNumber As String, ByVal UserName As String, ByVal Password As String)
            ' The three strings are forwarded without trimming or checks; a Nothing value is
            ' handed to the serializer unchanged.
            Me.LoginAsync(AccountNumber, UserName, Password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoginAsync(ByVal AccountNumber As String, ByVal UserName As String, ByVal Password As String, ByVal userState As Object)
            If (Me.LoginOperationCompleted Is Nothing) Then
                Me.LoginOperationCompleted = AddressOf Me.OnLoginOperationCompleted
            End If
            ' Account number, user name and password go into the array in that order, matching the
            ' wrapped request elements. Swapping two of them would send each string under the
            ' other's element name with no error raised here.
            Me.InvokeAsync("Login", New Object() {AccountNumber, UserName, Password}, Me.LoginOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoginOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoginCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As with the blocking Login, completing this call leaves CventSessionHeaderValue
                ' untouched.
                RaiseEvent LoginCompleted(Me, New LoginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/CreateContact", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateContact(ByVal Contacts() As Contact) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> CreateContactResult()
            ' The Contact array travels as the single wrapped parameter, and the session header
            ' goes with it. The reply is an array of CreateContactResult.
            Dim results() As Object = Me.Invoke("CreateContact", New Object() {Contacts})
            ' Which result belongs to which input contact is decided by the service; this line
            ' only casts element 0.
            Return CType(results(0),CreateContactResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateContactAsync(ByVal Contacts() As Contact)
            ' Forwards the contacts with Nothing as user state.
            Me.CreateContactAsync(Contacts, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateContactAsync(ByVal Contacts() As Contact, ByVal userState As Object)
            If (Me.CreateContactOperationCompleted Is Nothing) Then
                Me.CreateContactOperationCompleted = AddressOf Me.OnCreateContactOperationCompleted
            End If
            ' A distinct userState per call lets a handler match the result to the batch of
            ' contacts that produced it.
            Me.InvokeAsync("CreateContact", New Object() {Contacts}, Me.CreateContactOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateContactOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler should check the Error and Cancelled values carried in the args before
                ' reading results, since a failed call still passes through here.
                RaiseEvent CreateContactCompleted(Me, New CreateContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/UpdateContact", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateContact(ByVal Contacts() As Contact) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> UpdateContactResult()
            ' Same request shape as CreateContact but under the UpdateContact operation name. The
            ' name string must match a method of this class that has a SoapDocumentMethod
            ' attribute, or Invoke cannot map the call.
            Dim results() As Object = Me.Invoke("UpdateContact", New Object() {Contacts})
            ' The cast targets UpdateContactResult(), a different type from CreateContactResult();
            ' element 0 must hold that exact array type.
            Return CType(results(0),UpdateContactResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateContactAsync(ByVal Contacts() As Contact)
            ' Forwards with Nothing as user state.
            Me.UpdateContactAsync(Contacts, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateContactAsync(ByVal Contacts() As Contact, ByVal userState As Object)
            If (Me.UpdateContactOperationCompleted Is Nothing) Then
                Me.UpdateContactOperationCompleted = AddressOf Me.OnUpdateContactOperationCompleted
            End If
            ' The Contact array is captured by reference into the argument array when the
            ' asynchronous call starts.
            Me.InvokeAsync("UpdateContact", New Object() {Contacts}, Me.UpdateContactOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateContactOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Fires once per completed UpdateContactAsync call, including calls that failed or
                ' were cancelled.
                RaiseEvent UpdateContactCompleted(Me, New UpdateContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/UpsertContact", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpsertContact(ByVal Contacts() As Contact) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> UpsertContactResult()
            ' Sends the Contact array under the UpsertContact operation; whether each contact is
            ' created or updated is left to the service.
            Dim results() As Object = Me.Invoke("UpsertContact", New Object() {Contacts})
            ' The reply array type, UpsertContactResult(), is specific to this operation.
            Return CType(results(0),UpsertContactResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpsertContactAsync(ByVal Contacts() As Contact)
            ' Forwards with Nothing as user state.
            Me.UpsertContactAsync(Contacts, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpsertContactAsync(ByVal Contacts() As Contact, ByVal userState As Object)
            If (Me.UpsertContactOperationCompleted Is Nothing) Then
                Me.UpsertContactOperationCompleted = AddressOf Me.OnUpsertContactOperationCompleted
            End If
            ' Same lazy delegate and argument layout as the other contact operations, only with
            ' UpsertContact's names.
            Me.InvokeAsync("UpsertContact", New Object() {Contacts}, Me.UpsertContactOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpsertContactOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpsertContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The sender passed to handlers is this proxy, so a handler can read
                ' CventSessionHeaderValue from it after the call.
                RaiseEvent UpsertContactCompleted(Me, New UpsertContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/UpdateInviteeInternalInfo", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateInviteeInternalInfo(ByVal EventId As String, ByVal CvAnswers() As CvAnswer) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> UpdateInviteeInternalInfoResult()
            ' EventId comes first and the answer array second, matching the declared parameter
            ' order. Both travel in one request together with the session header.
            Dim results() As Object = Me.Invoke("UpdateInviteeInternalInfo", New Object() {EventId, CvAnswers})
            ' The reply is an array of UpdateInviteeInternalInfoResult.
            Return CType(results(0),UpdateInviteeInternalInfoResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateInviteeInternalInfoAsync(ByVal EventId As String, ByVal CvAnswers() As CvAnswer)
            ' Forwards both parameters with Nothing as user state.
            Me.UpdateInviteeInternalInfoAsync(EventId, CvAnswers, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateInviteeInternalInfoAsync(ByVal EventId As String, ByVal CvAnswers() As CvAnswer, ByVal userState As Object)
            If (Me.UpdateInviteeInternalInfoOperationCompleted Is Nothing) Then
                Me.UpdateInviteeInternalInfoOperationCompleted = AddressOf Me.OnUpdateInviteeInternalInfoOperationCompleted
            End If
            ' The two-element argument array keeps EventId at index 0 and the answers at index 1;
            ' the order of the asynchronous path must stay in step with the blocking one.
            Me.InvokeAsync("UpdateInviteeInternalInfo", New Object() {EventId, CvAnswers}, Me.UpdateInviteeInternalInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateInviteeInternalInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateInviteeInternalInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UpdateInviteeInternalInfoCompletedEventArgs receives the raw results array;
                ' interpreting it is up to that class.
                RaiseEvent UpdateInviteeInternalInfoCompleted(Me, New UpdateInviteeInternalInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/DeleteContact", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteContact(ByVal CvObjects() As CvObject) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> DeleteContactResult()
            ' Takes CvObject references rather than Contact records; the service receives just
            ' those objects as the single wrapped parameter.
            Dim results() As Object = Me.Invoke("DeleteContact", New Object() {CvObjects})
            ' The reply array, DeleteContactResult(), is cast as is.
            Return CType(results(0),DeleteContactResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteContactAsync(ByVal CvObjects() As CvObject)
            ' Forwards with Nothing as user state.
            Me.DeleteContactAsync(CvObjects, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteContactAsync(ByVal CvObjects() As CvObject, ByVal userState As Object)
            If (Me.DeleteContactOperationCompleted Is Nothing) Then
                Me.DeleteContactOperationCompleted = AddressOf Me.OnDeleteContactOperationCompleted
            End If
            ' The CvObjects array goes into the request exactly as passed.
            Me.InvokeAsync("DeleteContact", New Object() {CvObjects}, Me.DeleteContactOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteContactOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers run on the captured synchronization context, so a UI handler can update
                ' controls directly.
                RaiseEvent DeleteContactCompleted(Me, New DeleteContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/ManageContactGroupMembers", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ManageContactGroupMembers(ByVal Action As ManageGroupAction, ByVal GroupId As String, <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByVal CvObjects() As CvObject) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ManageContactGroupResult()
            ' Action, GroupId and CvObjects are sent in that order. The enum is written by its XML
            ' name, and the member array is placed in the schema namespace by its XmlArray
            ' attribute.
            Dim results() As Object = Me.Invoke("ManageContactGroupMembers", New Object() {Action, GroupId, CvObjects})
            ' Element 0 is cast to ManageContactGroupResult().
            Return CType(results(0),ManageContactGroupResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub ManageContactGroupMembersAsync(ByVal Action As ManageGroupAction, ByVal GroupId As String, ByVal CvObjects() As CvObject)
            ' Forwards all three arguments with Nothing as user state.
            Me.ManageContactGroupMembersAsync(Action, GroupId, CvObjects, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ManageContactGroupMembersAsync(ByVal Action As ManageGroupAction, ByVal GroupId As String, ByVal CvObjects() As CvObject, ByVal userState As Object)
            If (Me.ManageContactGroupMembersOperationCompleted Is Nothing) Then
                Me.ManageContactGroupMembersOperationCompleted = AddressOf Me.OnManageContactGroupMembersOperationCompleted
            End If
            ' Keep the argument order Action, GroupId, CvObjects identical to the blocking method,
            ' since both go to the same operation.
            Me.InvokeAsync("ManageContactGroupMembers", New Object() {Action, GroupId, CvObjects}, Me.ManageContactGroupMembersOperationCompleted, userState)
        End Sub
        
        Private Sub OnManageContactGroupMembersOperationCompleted(ByVal arg As Object)
            If (Not (Me.ManageContactGroupMembersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised once the group change request completes or fails.
                RaiseEvent ManageContactGroupMembersCompleted(Me, New ManageContactGroupMembersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/ManageDistributionListMembers", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ManageDistributionListMembers(ByVal Action As ManageDistributionListAction, ByVal DistListId As String, <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByVal CvObjects() As CvObject) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ManageDistributionListResult()
            ' Mirrors ManageContactGroupMembers but uses its own action enum and a distribution
            ' list id. Swapping the two string-free arguments would not type-check against the
            ' serializer's expectations.
            Dim results() As Object = Me.Invoke("ManageDistributionListMembers", New Object() {Action, DistListId, CvObjects})
            ' The reply array type is ManageDistributionListResult().
            Return CType(results(0),ManageDistributionListResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub ManageDistributionListMembersAsync(ByVal Action As ManageDistributionListAction, ByVal DistListId As String, ByVal CvObjects() As CvObject)
            ' Forwards with Nothing as user state.
            Me.ManageDistributionListMembersAsync(Action, DistListId, CvObjects, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ManageDistributionListMembersAsync(ByVal Action As ManageDistributionListAction, ByVal DistListId As String, ByVal CvObjects() As CvObject, ByVal userState As Object)
            If (Me.ManageDistributionListMembersOperationCompleted Is Nothing) Then
                Me.ManageDistributionListMembersOperationCompleted = AddressOf Me.OnManageDistributionListMembersOperationCompleted
            End If
            ' Argument order Action, DistListId, CvObjects matches the function declaration.
            Me.InvokeAsync("ManageDistributionListMembers", New Object() {Action, DistListId, CvObjects}, Me.ManageDistributionListMembersOperationCompleted, userState)
        End Sub
        
        Private Sub OnManageDistributionListMembersOperationCompleted(ByVal arg As Object)
            If (Not (Me.ManageDistributionListMembersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The completion event name carries the Members suffix, while the result type does
                ' not; handlers subscribe to ManageDistributionListMembersCompleted.
                RaiseEvent ManageDistributionListMembersCompleted(Me, New ManageDistributionListMembersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/CreateContactGroup", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateContactGroup(ByVal ContactGroups() As ContactGroup) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> CreateContactGroupResult()
            ' A ContactGroup array is the single parameter; the session header goes along with it.
            Dim results() As Object = Me.Invoke("CreateContactGroup", New Object() {ContactGroups})
            ' Element 0 is cast to CreateContactGroupResult().
            Return CType(results(0),CreateContactGroupResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateContactGroupAsync(ByVal ContactGroups() As ContactGroup)
            ' Forwards with Nothing as user state.
            Me.CreateContactGroupAsync(ContactGroups, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateContactGroupAsync(ByVal ContactGroups() As ContactGroup, ByVal userState As Object)
            If (Me.CreateContactGroupOperationCompleted Is Nothing) Then
                Me.CreateContactGroupOperationCompleted = AddressOf Me.OnCreateContactGroupOperationCompleted
            End If
            ' Starts the request and returns immediately.
            Me.InvokeAsync("CreateContactGroup", New Object() {ContactGroups}, Me.CreateContactGroupOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateContactGroupOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateContactGroupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Fires with CreateContactGroupCompletedEventArgs.
                RaiseEvent CreateContactGroupCompleted(Me, New CreateContactGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/CreateDistributionList", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateDistributionList(ByVal DistributionLists() As DistributionList) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> CreateDistributionListResult()
            ' Sends the DistributionList array as one wrapped parameter.
            Dim results() As Object = Me.Invoke("CreateDistributionList", New Object() {DistributionLists})
            ' Element 0 is cast to CreateDistributionListResult().
            Return CType(results(0),CreateDistributionListResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateDistributionListAsync(ByVal DistributionLists() As DistributionList)
            ' Forwards with Nothing as user state.
            Me.CreateDistributionListAsync(DistributionLists, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateDistributionListAsync(ByVal DistributionLists() As DistributionList, ByVal userState As Object)
            If (Me.CreateDistributionListOperationCompleted Is Nothing) Then
                Me.CreateDistributionListOperationCompleted = AddressOf Me.OnCreateDistributionListOperationCompleted
            End If
            ' The same lazily created delegate serves every CreateDistributionListAsync call on
            ' this instance; the user state is what tells calls apart.
            Me.InvokeAsync("CreateDistributionList", New Object() {DistributionLists}, Me.CreateDistributionListOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateDistributionListOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateDistributionListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only raised when a handler is attached to CreateDistributionListCompleted.
                RaiseEvent CreateDistributionListCompleted(Me, New CreateDistributionListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/CreateApprover", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateApprover(ByVal Approvers() As Approver) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> CreateApproverResult()
            ' The Approver array is the single parameter of the request.
            Dim results() As Object = Me.Invoke("CreateApprover", New Object() {Approvers})
            ' Element 0 is cast to CreateApproverResult().
            Return CType(results(0),CreateApproverResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateApproverAsync(ByVal Approvers() As Approver)
            ' Forwards with Nothing as user state.
            Me.CreateApproverAsync(Approvers, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateApproverAsync(ByVal Approvers() As Approver, ByVal userState As Object)
            If (Me.CreateApproverOperationCompleted Is Nothing) Then
                Me.CreateApproverOperationCompleted = AddressOf Me.OnCreateApproverOperationCompleted
            End If
            ' The argument array holds the approver array as its only element.
            Me.InvokeAsync("CreateApprover", New Object() {Approvers}, Me.CreateApproverOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateApproverOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateApproverCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Fires with CreateApproverCompletedEventArgs.
                RaiseEvent CreateApproverCompleted(Me, New CreateApproverCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/DeleteApprover", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteApprover(ByVal Approvers() As DeleteApprover) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> DeleteApproverResult()
            ' DeleteApprover takes an array of the DeleteApprover type, which has the same name as
            ' this method, rather than plain CvObject references.
            Dim results() As Object = Me.Invoke("DeleteApprover", New Object() {Approvers})
            ' Element 0 is cast to DeleteApproverResult().
            Return CType(results(0),DeleteApproverResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteApproverAsync(ByVal Approvers() As DeleteApprover)
            ' Forwards with Nothing as user state.
            Me.DeleteApproverAsync(Approvers, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteApproverAsync(ByVal Approvers() As DeleteApprover, ByVal userState As Object)
            If (Me.DeleteApproverOperationCompleted Is Nothing) Then
                Me.DeleteApproverOperationCompleted = AddressOf Me.OnDeleteApproverOperationCompleted
            End If
            ' Same single-element argument layout as the blocking call.
            Me.InvokeAsync("DeleteApprover", New Object() {Approvers}, Me.DeleteApproverOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteApproverOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteApproverCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised once the delete request completes.
                RaiseEvent DeleteApproverCompleted(Me, New DeleteApproverCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/UpdateApprover", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateApprover(ByVal Approvers() As Approver) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> UpdateApproverResult()
            ' UpdateApprover reuses the Approver type from CreateApprover; only the operation name
            ' differs.
            Dim results() As Object = Me.Invoke("UpdateApprover", New Object() {Approvers})
            ' The reply type, UpdateApproverResult(), differs from CreateApprover's.
            Return CType(results(0),UpdateApproverResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateApproverAsync(ByVal Approvers() As Approver)
            ' Forwards with Nothing as user state.
            Me.UpdateApproverAsync(Approvers, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateApproverAsync(ByVal Approvers() As Approver, ByVal userState As Object)
            If (Me.UpdateApproverOperationCompleted Is Nothing) Then
                Me.UpdateApproverOperationCompleted = AddressOf Me.OnUpdateApproverOperationCompleted
            End If
            ' Starts UpdateApprover in the background.
            Me.InvokeAsync("UpdateApprover", New Object() {Approvers}, Me.UpdateApproverOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateApproverOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateApproverCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Fires with UpdateApproverCompletedEventArgs.
                RaiseEvent UpdateApproverCompleted(Me, New UpdateApproverCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/CreateBudgetItem", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateBudgetItem(ByVal BudgetItems() As BudgetItem) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> CreateBudgetItemResult()
            ' The BudgetItem array is sent as the single parameter.
            Dim results() As Object = Me.Invoke("CreateBudgetItem", New Object() {BudgetItems})
            ' Element 0 is cast to CreateBudgetItemResult().
            Return CType(results(0),CreateBudgetItemResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateBudgetItemAsync(ByVal BudgetItems() As BudgetItem)
            ' Forwards with Nothing as user state.
            Me.CreateBudgetItemAsync(BudgetItems, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateBudgetItemAsync(ByVal BudgetItems() As BudgetItem, ByVal userState As Object)
            If (Me.CreateBudgetItemOperationCompleted Is Nothing) Then
                Me.CreateBudgetItemOperationCompleted = AddressOf Me.OnCreateBudgetItemOperationCompleted
            End If
            ' The budget item array is captured by reference for the asynchronous request.
            Me.InvokeAsync("CreateBudgetItem", New Object() {BudgetItems}, Me.CreateBudgetItemOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateBudgetItemOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateBudgetItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Fires with CreateBudgetItemCompletedEventArgs.
                RaiseEvent CreateBudgetItemCompleted(Me, New CreateBudgetItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/DeleteBudgetItem", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteBudgetItem(ByVal BudgetItems() As CvObject) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> DeleteBudgetItemResult()
            ' The delete takes CvObject references, not BudgetItem records, even though the
            ' parameter is named BudgetItems.
            Dim results() As Object = Me.Invoke("DeleteBudgetItem", New Object() {BudgetItems})
            ' Element 0 is cast to DeleteBudgetItemResult().
            Return CType(results(0),DeleteBudgetItemResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteBudgetItemAsync(ByVal BudgetItems() As CvObject)
            ' Forwards with Nothing as user state.
            Me.DeleteBudgetItemAsync(BudgetItems, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteBudgetItemAsync(ByVal BudgetItems() As CvObject, ByVal userState As Object)
            If (Me.DeleteBudgetItemOperationCompleted Is Nothing) Then
                Me.DeleteBudgetItemOperationCompleted = AddressOf Me.OnDeleteBudgetItemOperationCompleted
            End If
            ' Same argument layout as the blocking DeleteBudgetItem.
            Me.InvokeAsync("DeleteBudgetItem", New Object() {BudgetItems}, Me.DeleteBudgetItemOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteBudgetItemOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteBudgetItemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised after the delete completes or fails.
                RaiseEvent DeleteBudgetItemCompleted(Me, New DeleteBudgetItemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/TransferInvitee", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TransferInvitee(ByVal ActivityType As ActivityType, ByVal ActivityId As String, ByVal TargetedListId As String, <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByVal CvObjects() As CvObject) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> TransferInviteeResult()
            ' Four parameters go in this order: ActivityType, ActivityId, TargetedListId,
            ' CvObjects. ActivityId and TargetedListId are both strings, so swapping them in this
            ' array would send each value under the other's element name without any error here.
            Dim results() As Object = Me.Invoke("TransferInvitee", New Object() {ActivityType, ActivityId, TargetedListId, CvObjects})
            ' Element 0 is cast to TransferInviteeResult().
            Return CType(results(0),TransferInviteeResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub TransferInviteeAsync(ByVal ActivityType As ActivityType, ByVal ActivityId As String, ByVal TargetedListId As String, ByVal CvObjects() As CvObject)
            ' Forwards all four arguments with Nothing as user state.
            Me.TransferInviteeAsync(ActivityType, ActivityId, TargetedListId, CvObjects, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TransferInviteeAsync(ByVal ActivityType As ActivityType, ByVal ActivityId As String, ByVal TargetedListId As String, ByVal CvObjects() As CvObject, ByVal userState As Object)
            If (Me.TransferInviteeOperationCompleted Is Nothing) Then
                Me.TransferInviteeOperationCompleted = AddressOf Me.OnTransferInviteeOperationCompleted
            End If
            ' The argument order must match the blocking version exactly for the reason given
            ' there.
            Me.InvokeAsync("TransferInvitee", New Object() {ActivityType, ActivityId, TargetedListId, CvObjects}, Me.TransferInviteeOperationCompleted, userState)
        End Sub
        
        Private Sub OnTransferInviteeOperationCompleted(ByVal arg As Object)
            If (Not (Me.TransferInviteeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Fires with TransferInviteeCompletedEventArgs.
                RaiseEvent TransferInviteeCompleted(Me, New TransferInviteeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/CheckIn", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckIn(ByVal CvObjects() As CvObject, ByVal AttendeeType As AttendeeType, ByVal ProductId As String, ByVal UndoCheckIn As Boolean) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> CheckInResult()
            ' The order is CvObjects, AttendeeType, ProductId, UndoCheckIn. The enum is written by
            ' its XML name and the Boolean as true or false; passing True for UndoCheckIn sends
            ' the same operation with that flag set.
            Dim results() As Object = Me.Invoke("CheckIn", New Object() {CvObjects, AttendeeType, ProductId, UndoCheckIn})
            ' Element 0 is cast to CheckInResult().
            Return CType(results(0),CheckInResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub CheckInAsync(ByVal CvObjects() As CvObject, ByVal AttendeeType As AttendeeType, ByVal ProductId As String, ByVal UndoCheckIn As Boolean)
            ' Forwards with Nothing as user state; UndoCheckIn is a value type and is always sent.
            Me.CheckInAsync(CvObjects, AttendeeType, ProductId, UndoCheckIn, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckInAsync(ByVal CvObjects() As CvObject, ByVal AttendeeType As AttendeeType, ByVal ProductId As String, ByVal UndoCheckIn As Boolean, ByVal userState As Object)
            If (Me.CheckInOperationCompleted Is Nothing) Then
                Me.CheckInOperationCompleted = AddressOf Me.OnCheckInOperationCompleted
            End If
            ' The Boolean is boxed into the argument array when the call starts.
            Me.InvokeAsync("CheckIn", New Object() {CvObjects, AttendeeType, ProductId, UndoCheckIn}, Me.CheckInOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckInOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckInCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised when the check-in request finishes.
                RaiseEvent CheckInCompleted(Me, New CheckInCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/SimpleEventRegistration", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SimpleEventRegistration(ByVal CvObjects() As CvObject, ByVal RegAction As RegistrationAction, ByVal EventId As String, ByVal AdmissionItemID As String) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> SimpleEventRegistrationResult()
            ' The objects come first, then the registration action enum, the event id and the
            ' admission item id. Those last two are both strings, so their positions must not be
            ' swapped.
            Dim results() As Object = Me.Invoke("SimpleEventRegistration", New Object() {CvObjects, RegAction, EventId, AdmissionItemID})
            ' Element 0 is cast to SimpleEventRegistrationResult().
            Return CType(results(0),SimpleEventRegistrationResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub SimpleEventRegistrationAsync(ByVal CvObjects() As CvObject, ByVal RegAction As RegistrationAction, ByVal EventId As String, ByVal AdmissionItemID As String)
            ' Forwards with Nothing as user state.
            Me.SimpleEventRegistrationAsync(CvObjects, RegAction, EventId, AdmissionItemID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SimpleEventRegistrationAsync(ByVal CvObjects() As CvObject, ByVal RegAction As RegistrationAction, ByVal EventId As String, ByVal AdmissionItemID As String, ByVal userState As Object)
            If (Me.SimpleEventRegistrationOperationCompleted Is Nothing) Then
                Me.SimpleEventRegistrationOperationCompleted = AddressOf Me.OnSimpleEventRegistrationOperationCompleted
            End If
            ' Keeps the same four-value order as the blocking call.
            Me.InvokeAsync("SimpleEventRegistration", New Object() {CvObjects, RegAction, EventId, AdmissionItemID}, Me.SimpleEventRegistrationOperationCompleted, userState)
        End Sub
        
        Private Sub OnSimpleEventRegistrationOperationCompleted(ByVal arg As Object)
            If (Not (Me.SimpleEventRegistrationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Fires with SimpleEventRegistrationCompletedEventArgs.
                RaiseEvent SimpleEventRegistrationCompleted(Me, New SimpleEventRegistrationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/SendEmail", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendEmail(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")> ByVal EmailRequest As SendEmailRequest) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> SendEmailResult()
            ' Takes one SendEmailRequest object rather than an array; its XmlElement attribute
            ' writes it in the schema namespace. The reply is still an array of results.
            Dim results() As Object = Me.Invoke("SendEmail", New Object() {EmailRequest})
            ' Element 0 is cast to SendEmailResult().
            Return CType(results(0),SendEmailResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendEmailAsync(ByVal EmailRequest As SendEmailRequest)
            ' Forwards with Nothing as user state.
            Me.SendEmailAsync(EmailRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendEmailAsync(ByVal EmailRequest As SendEmailRequest, ByVal userState As Object)
            If (Me.SendEmailOperationCompleted Is Nothing) Then
                Me.SendEmailOperationCompleted = AddressOf Me.OnSendEmailOperationCompleted
            End If
            ' The request object is placed by reference into a one-element argument array.
            Me.InvokeAsync("SendEmail", New Object() {EmailRequest}, Me.SendEmailOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendEmailOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendEmailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised when the email request completes.
                RaiseEvent SendEmailCompleted(Me, New SendEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/CreateUser", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateUser(ByVal Users() As User) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> CreateUserResult()
            ' The User array is the single parameter.
            Dim results() As Object = Me.Invoke("CreateUser", New Object() {Users})
            ' Element 0 is cast to CreateUserResult().
            Return CType(results(0),CreateUserResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateUserAsync(ByVal Users() As User)
            ' Forwards with Nothing as user state.
            Me.CreateUserAsync(Users, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateUserAsync(ByVal Users() As User, ByVal userState As Object)
            If (Me.CreateUserOperationCompleted Is Nothing) Then
                Me.CreateUserOperationCompleted = AddressOf Me.OnCreateUserOperationCompleted
            End If
            ' Starts CreateUser in the background.
            Me.InvokeAsync("CreateUser", New Object() {Users}, Me.CreateUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Fires with CreateUserCompletedEventArgs.
                RaiseEvent CreateUserCompleted(Me, New CreateUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/CreateSurveyAnswer", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateSurveyAnswer(ByVal SurveyId As String, ByVal RespondentStatus As RespondentStatus, ByVal CvAnswers() As CvAnswer) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> CreateSurveyAnswerResult()
            ' SurveyId, RespondentStatus and CvAnswers are sent in that order, with the enum
            ' written by its XML name.
            Dim results() As Object = Me.Invoke("CreateSurveyAnswer", New Object() {SurveyId, RespondentStatus, CvAnswers})
            ' Element 0 is cast to CreateSurveyAnswerResult().
            Return CType(results(0),CreateSurveyAnswerResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateSurveyAnswerAsync(ByVal SurveyId As String, ByVal RespondentStatus As RespondentStatus, ByVal CvAnswers() As CvAnswer)
            ' Forwards with Nothing as user state.
            Me.CreateSurveyAnswerAsync(SurveyId, RespondentStatus, CvAnswers, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateSurveyAnswerAsync(ByVal SurveyId As String, ByVal RespondentStatus As RespondentStatus, ByVal CvAnswers() As CvAnswer, ByVal userState As Object)
            If (Me.CreateSurveyAnswerOperationCompleted Is Nothing) Then
                Me.CreateSurveyAnswerOperationCompleted = AddressOf Me.OnCreateSurveyAnswerOperationCompleted
            End If
            ' Same three-value order as the blocking call.
            Me.InvokeAsync("CreateSurveyAnswer", New Object() {SurveyId, RespondentStatus, CvAnswers}, Me.CreateSurveyAnswerOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateSurveyAnswerOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateSurveyAnswerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised after the survey answers are processed or the call fails.
                RaiseEvent CreateSurveyAnswerCompleted(Me, New CreateSurveyAnswerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/CreatePostEventFeedback", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreatePostEventFeedback(ByVal EventId As String, ByVal CvAnswers() As CvAnswer) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> CreatePostEventFeedbackResult()
            ' Shares its parameter shape, an event id followed by a CvAnswer array, with
            ' UpdateInviteeInternalInfo; only the operation name and result type differ.
            Dim results() As Object = Me.Invoke("CreatePostEventFeedback", New Object() {EventId, CvAnswers})
            ' Element 0 is cast to CreatePostEventFeedbackResult().
            Return CType(results(0),CreatePostEventFeedbackResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreatePostEventFeedbackAsync(ByVal EventId As String, ByVal CvAnswers() As CvAnswer)
            ' Forwards with Nothing as user state.
            Me.CreatePostEventFeedbackAsync(EventId, CvAnswers, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreatePostEventFeedbackAsync(ByVal EventId As String, ByVal CvAnswers() As CvAnswer, ByVal userState As Object)
            If (Me.CreatePostEventFeedbackOperationCompleted Is Nothing) Then
                Me.CreatePostEventFeedbackOperationCompleted = AddressOf Me.OnCreatePostEventFeedbackOperationCompleted
            End If
            ' Starts the feedback request in the background.
            Me.InvokeAsync("CreatePostEventFeedback", New Object() {EventId, CvAnswers}, Me.CreatePostEventFeedbackOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreatePostEventFeedbackOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreatePostEventFeedbackCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Fires with CreatePostEventFeedbackCompletedEventArgs.
                RaiseEvent CreatePostEventFeedbackCompleted(Me, New CreatePostEventFeedbackCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/UpdateUser", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateUser(ByVal Users() As User) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> UpdateUserResult()
            ' Sends the User array under UpdateUser, with the same shape as CreateUser.
            Dim results() As Object = Me.Invoke("UpdateUser", New Object() {Users})
            ' Element 0 is cast to UpdateUserResult().
            Return CType(results(0),UpdateUserResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateUserAsync(ByVal Users() As User)
            ' Forwards with Nothing as user state.
            Me.UpdateUserAsync(Users, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateUserAsync(ByVal Users() As User, ByVal userState As Object)
            If (Me.UpdateUserOperationCompleted Is Nothing) Then
                Me.UpdateUserOperationCompleted = AddressOf Me.OnUpdateUserOperationCompleted
            End If
            ' The user array is captured by reference.
            Me.InvokeAsync("UpdateUser", New Object() {Users}, Me.UpdateUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Fires with UpdateUserCompletedEventArgs.
                RaiseEvent UpdateUserCompleted(Me, New UpdateUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/DeleteUser", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteUser(ByVal CvObjects() As CvObject) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> DeleteUserResult()
            ' Deleting users takes CvObject references, not User records.
            Dim results() As Object = Me.Invoke("DeleteUser", New Object() {CvObjects})
            ' Element 0 is cast to DeleteUserResult().
            Return CType(results(0),DeleteUserResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteUserAsync(ByVal CvObjects() As CvObject)
            ' Forwards with Nothing as user state.
            Me.DeleteUserAsync(CvObjects, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteUserAsync(ByVal CvObjects() As CvObject, ByVal userState As Object)
            If (Me.DeleteUserOperationCompleted Is Nothing) Then
                Me.DeleteUserOperationCompleted = AddressOf Me.OnDeleteUserOperationCompleted
            End If
            ' Same argument layout as the blocking DeleteUser.
            Me.InvokeAsync("DeleteUser", New Object() {CvObjects}, Me.DeleteUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised when the delete finishes.
                RaiseEvent DeleteUserCompleted(Me, New DeleteUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/ManageUserGroup", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ManageUserGroup(ByVal Action As ManageGroupAction, ByVal GroupId As String, <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByVal CvObjects() As CvObject) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ManageUserGroupResult()
            ' Uses the same ManageGroupAction enum as ManageContactGroupMembers, in the same
            ' order: Action, GroupId, CvObjects.
            Dim results() As Object = Me.Invoke("ManageUserGroup", New Object() {Action, GroupId, CvObjects})
            ' Element 0 is cast to ManageUserGroupResult().
            Return CType(results(0),ManageUserGroupResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub ManageUserGroupAsync(ByVal Action As ManageGroupAction, ByVal GroupId As String, ByVal CvObjects() As CvObject)
            ' Forwards with Nothing as user state.
            Me.ManageUserGroupAsync(Action, GroupId, CvObjects, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ManageUserGroupAsync(ByVal Action As ManageGroupAction, ByVal GroupId As String, ByVal CvObjects() As CvObject, ByVal userState As Object)
            If (Me.ManageUserGroupOperationCompleted Is Nothing) Then
                Me.ManageUserGroupOperationCompleted = AddressOf Me.OnManageUserGroupOperationCompleted
            End If
            ' Same argument order as the blocking version.
            Me.InvokeAsync("ManageUserGroup", New Object() {Action, GroupId, CvObjects}, Me.ManageUserGroupOperationCompleted, userState)
        End Sub
        
        Private Sub OnManageUserGroupOperationCompleted(ByVal arg As Object)
            If (Not (Me.ManageUserGroupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Fires with ManageUserGroupCompletedEventArgs.
                RaiseEvent ManageUserGroupCompleted(Me, New ManageUserGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/CreateNoRegEvent", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateNoRegEvent(ByVal EventParameters() As EventParameters) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> CreateNoRegEventResult()
            ' The EventParameters array is the single parameter; the parameter shares its type's
            ' name.
            Dim results() As Object = Me.Invoke("CreateNoRegEvent", New Object() {EventParameters})
            ' Element 0 is cast to CreateNoRegEventResult().
            Return CType(results(0),CreateNoRegEventResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateNoRegEventAsync(ByVal EventParameters() As EventParameters)
            ' Forwards with Nothing as user state.
            Me.CreateNoRegEventAsync(EventParameters, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateNoRegEventAsync(ByVal EventParameters() As EventParameters, ByVal userState As Object)
            If (Me.CreateNoRegEventOperationCompleted Is Nothing) Then
                Me.CreateNoRegEventOperationCompleted = AddressOf Me.OnCreateNoRegEventOperationCompleted
            End If
            ' Starts the event creation in the background.
            Me.InvokeAsync("CreateNoRegEvent", New Object() {EventParameters}, Me.CreateNoRegEventOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateNoRegEventOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateNoRegEventCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised when the creation completes.
                RaiseEvent CreateNoRegEventCompleted(Me, New CreateNoRegEventCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/CopyEvent", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CopyEvent(ByVal EventId As String, ByVal EventParameters() As EventParameters) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> CopyEventResult()
            ' The source EventId comes first, then the EventParameters array, the same parameter
            ' type CreateNoRegEvent takes.
            Dim results() As Object = Me.Invoke("CopyEvent", New Object() {EventId, EventParameters})
            ' Element 0 is cast to CopyEventResult().
            Return CType(results(0),CopyEventResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub CopyEventAsync(ByVal EventId As String, ByVal EventParameters() As EventParameters)
            ' Forwards with Nothing as user state.
            Me.CopyEventAsync(EventId, EventParameters, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CopyEventAsync(ByVal EventId As String, ByVal EventParameters() As EventParameters, ByVal userState As Object)
            If (Me.CopyEventOperationCompleted Is Nothing) Then
                Me.CopyEventOperationCompleted = AddressOf Me.OnCopyEventOperationCompleted
            End If
            ' Same two-value order as the blocking call.
            Me.InvokeAsync("CopyEvent", New Object() {EventId, EventParameters}, Me.CopyEventOperationCompleted, userState)
        End Sub
        
        Private Sub OnCopyEventOperationCompleted(ByVal arg As Object)
            If (Not (Me.CopyEventCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Fires with CopyEventCompletedEventArgs.
                RaiseEvent CopyEventCompleted(Me, New CopyEventCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/CreateRateHistory", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateRateHistory(ByVal RateHistoryArray() As RateHistory) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> CreateRateHistoryResult()
            ' The RateHistory array is the single parameter.
            Dim results() As Object = Me.Invoke("CreateRateHistory", New Object() {RateHistoryArray})
            ' Element 0 is cast to CreateRateHistoryResult().
            Return CType(results(0),CreateRateHistoryResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateRateHistoryAsync(ByVal RateHistoryArray() As RateHistory)
            ' Forwards with Nothing as user state.
            Me.CreateRateHistoryAsync(RateHistoryArray, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateRateHistoryAsync(ByVal RateHistoryArray() As RateHistory, ByVal userState As Object)
            If (Me.CreateRateHistoryOperationCompleted Is Nothing) Then
                Me.CreateRateHistoryOperationCompleted = AddressOf Me.OnCreateRateHistoryOperationCompleted
            End If
            ' Starts the request and returns immediately.
            Me.InvokeAsync("CreateRateHistory", New Object() {RateHistoryArray}, Me.CreateRateHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateRateHistoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateRateHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Fires with CreateRateHistoryCompletedEventArgs.
                RaiseEvent CreateRateHistoryCompleted(Me, New CreateRateHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/DeleteRateHistory", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteRateHistory(ByVal CvObjects() As CvObject) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> DeleteRateHistoryResult()
            ' Deleting rate history takes CvObject references.
            Dim results() As Object = Me.Invoke("DeleteRateHistory", New Object() {CvObjects})
            ' Element 0 is cast to DeleteRateHistoryResult().
            Return CType(results(0),DeleteRateHistoryResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteRateHistoryAsync(ByVal CvObjects() As CvObject)
            ' Forwards with Nothing as user state.
            Me.DeleteRateHistoryAsync(CvObjects, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteRateHistoryAsync(ByVal CvObjects() As CvObject, ByVal userState As Object)
            If (Me.DeleteRateHistoryOperationCompleted Is Nothing) Then
                Me.DeleteRateHistoryOperationCompleted = AddressOf Me.OnDeleteRateHistoryOperationCompleted
            End If
            ' Same argument layout as the blocking delete.
            Me.InvokeAsync("DeleteRateHistory", New Object() {CvObjects}, Me.DeleteRateHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteRateHistoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteRateHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised when the delete completes.
                RaiseEvent DeleteRateHistoryCompleted(Me, New DeleteRateHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/CreateTransaction", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateTransaction(ByVal Transactions() As Transaction, ByVal EventId As String) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> CreateTransactionResult()
            ' Unlike CopyEvent, the array comes first and the EventId second here; this order
            ' follows the function declaration.
            Dim results() As Object = Me.Invoke("CreateTransaction", New Object() {Transactions, EventId})
            ' Element 0 is cast to CreateTransactionResult().
            Return CType(results(0),CreateTransactionResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateTransactionAsync(ByVal Transactions() As Transaction, ByVal EventId As String)
            ' Forwards with Nothing as user state.
            Me.CreateTransactionAsync(Transactions, EventId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateTransactionAsync(ByVal Transactions() As Transaction, ByVal EventId As String, ByVal userState As Object)
            If (Me.CreateTransactionOperationCompleted Is Nothing) Then
                Me.CreateTransactionOperationCompleted = AddressOf Me.OnCreateTransactionOperationCompleted
            End If
            ' Keeps Transactions before EventId, as in the blocking call.
            Me.InvokeAsync("CreateTransaction", New Object() {Transactions, EventId}, Me.CreateTransactionOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateTransactionOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateTransactionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Fires with CreateTransactionCompletedEventArgs.
                RaiseEvent CreateTransactionCompleted(Me, New CreateTransactionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/CreateRFP", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateRFP(ByVal UserId As String, ByVal RFPParameters() As RFPParameters) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> CreateRFPResult()
            ' UserId comes first, then the RFPParameters array.
            Dim results() As Object = Me.Invoke("CreateRFP", New Object() {UserId, RFPParameters})
            ' Element 0 is cast to CreateRFPResult().
            Return CType(results(0),CreateRFPResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateRFPAsync(ByVal UserId As String, ByVal RFPParameters() As RFPParameters)
            ' Forwards with Nothing as user state.
            Me.CreateRFPAsync(UserId, RFPParameters, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateRFPAsync(ByVal UserId As String, ByVal RFPParameters() As RFPParameters, ByVal userState As Object)
            If (Me.CreateRFPOperationCompleted Is Nothing) Then
                Me.CreateRFPOperationCompleted = AddressOf Me.OnCreateRFPOperationCompleted
            End If
            ' Same two-value order as the blocking call.
            Me.InvokeAsync("CreateRFP", New Object() {UserId, RFPParameters}, Me.CreateRFPOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateRFPOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateRFPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised when the request completes.
                RaiseEvent CreateRFPCompleted(Me, New CreateRFPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/ValidateInvitee", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ValidateInvitee(ByVal ProductType As ProductType, ByVal ProductID As String, ByVal CheckPaidInFull As Boolean, ByVal CvInvitees() As CvInvitee) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ValidateInviteeResult()
            ' The order is ProductType, ProductID, CheckPaidInFull, CvInvitees. The Boolean is
            ' written as true or false and the enum by its XML name.
            Dim results() As Object = Me.Invoke("ValidateInvitee", New Object() {ProductType, ProductID, CheckPaidInFull, CvInvitees})
            ' Element 0 is cast to ValidateInviteeResult().
            Return CType(results(0),ValidateInviteeResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub ValidateInviteeAsync(ByVal ProductType As ProductType, ByVal ProductID As String, ByVal CheckPaidInFull As Boolean, ByVal CvInvitees() As CvInvitee)
            ' Forwards with Nothing as user state.
            Me.ValidateInviteeAsync(ProductType, ProductID, CheckPaidInFull, CvInvitees, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ValidateInviteeAsync(ByVal ProductType As ProductType, ByVal ProductID As String, ByVal CheckPaidInFull As Boolean, ByVal CvInvitees() As CvInvitee, ByVal userState As Object)
            If (Me.ValidateInviteeOperationCompleted Is Nothing) Then
                Me.ValidateInviteeOperationCompleted = AddressOf Me.OnValidateInviteeOperationCompleted
            End If
            ' Same four-value order as the blocking call.
            Me.InvokeAsync("ValidateInvitee", New Object() {ProductType, ProductID, CheckPaidInFull, CvInvitees}, Me.ValidateInviteeOperationCompleted, userState)
        End Sub
        
        Private Sub OnValidateInviteeOperationCompleted(ByVal arg As Object)
            If (Not (Me.ValidateInviteeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Fires with ValidateInviteeCompletedEventArgs.
                RaiseEvent ValidateInviteeCompleted(Me, New ValidateInviteeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/SessionRegAction", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SessionRegAction(ByVal CvInvitees As SessionRegInvitee) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> SessionRegActionResult()
            ' The parameter is a single SessionRegInvitee object, not an array, so the argument
            ' array holds one object. The reply is still an array of SessionRegActionResult.
            Dim results() As Object = Me.Invoke("SessionRegAction", New Object() {CvInvitees})
            ' Element 0 is cast to SessionRegActionResult().
            Return CType(results(0),SessionRegActionResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub SessionRegActionAsync(ByVal CvInvitees As SessionRegInvitee)
            ' Forwards with Nothing as user state.
            Me.SessionRegActionAsync(CvInvitees, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SessionRegActionAsync(ByVal CvInvitees As SessionRegInvitee, ByVal userState As Object)
            If (Me.SessionRegActionOperationCompleted Is Nothing) Then
                Me.SessionRegActionOperationCompleted = AddressOf Me.OnSessionRegActionOperationCompleted
            End If
            ' The single object goes by reference into the argument array.
            Me.InvokeAsync("SessionRegAction", New Object() {CvInvitees}, Me.SessionRegActionOperationCompleted, userState)
        End Sub
        
        Private Sub OnSessionRegActionOperationCompleted(ByVal arg As Object)
            If (Not (Me.SessionRegActionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised when the session registration request completes.
                RaiseEvent SessionRegActionCompleted(Me, New SessionRegActionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/CreateConversionRate", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateConversionRate(ByVal ConversionRates() As CvConversionRate) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ConversionRateResult()
            ' The CvConversionRate array is the single parameter. The reply type
            ' ConversionRateResult() is shared with DeleteConversionRate.
            Dim results() As Object = Me.Invoke("CreateConversionRate", New Object() {ConversionRates})
            ' Because both conversion rate operations return the same type, the result alone does
            ' not show which operation produced it.
            Return CType(results(0),ConversionRateResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateConversionRateAsync(ByVal ConversionRates() As CvConversionRate)
            ' Forwards with Nothing as user state.
            Me.CreateConversionRateAsync(ConversionRates, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateConversionRateAsync(ByVal ConversionRates() As CvConversionRate, ByVal userState As Object)
            If (Me.CreateConversionRateOperationCompleted Is Nothing) Then
                Me.CreateConversionRateOperationCompleted = AddressOf Me.OnCreateConversionRateOperationCompleted
            End If
            ' Starts CreateConversionRate in the background.
            Me.InvokeAsync("CreateConversionRate", New Object() {ConversionRates}, Me.CreateConversionRateOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateConversionRateOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateConversionRateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Fires with CreateConversionRateCompletedEventArgs.
                RaiseEvent CreateConversionRateCompleted(Me, New CreateConversionRateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("CventSessionHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.cvent.com/2006-11/DeleteConversionRate", RequestNamespace:="http://api.cvent.com/2006-11", ResponseNamespace:="http://api.cvent.com/2006-11", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteConversionRate(ByVal ConversionRates() As CvObject) As <System.Xml.Serialization.XmlArrayAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ConversionRateResult()
            ' Deletes by CvObject references and returns the same ConversionRateResult() type as
            ' the create operation.
            Dim results() As Object = Me.Invoke("DeleteConversionRate", New Object() {ConversionRates})
            ' Element 0 is cast to ConversionRateResult().
            Return CType(results(0),ConversionRateResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteConversionRateAsync(ByVal ConversionRates() As CvObject)
            ' Forwards with Nothing as user state.
            Me.DeleteConversionRateAsync(ConversionRates, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteConversionRateAsync(ByVal ConversionRates() As CvObject, ByVal userState As Object)
            If (Me.DeleteConversionRateOperationCompleted Is Nothing) Then
                Me.DeleteConversionRateOperationCompleted = AddressOf Me.OnDeleteConversionRateOperationCompleted
            End If
            ' Same argument layout as the blocking delete.
            Me.InvokeAsync("DeleteConversionRate", New Object() {ConversionRates}, Me.DeleteConversionRateOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteConversionRateOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteConversionRateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Fires with DeleteConversionRateCompletedEventArgs.
                RaiseEvent DeleteConversionRateCompleted(Me, New DeleteConversionRateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Makes the base cancellation callable through this class. It matches pending
            ' asynchronous calls by the userState object given when they started, so a call begun
            ' with a distinct state object can be targeted on its own. The completion event of a
            ' cancelled call reports Cancelled as True.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an endpoint counts as local for the default-credentials logic in the
        ''' constructor and the Url setter. Only the host name localhost, in any letter case, on a
        ''' port of 1024 or above qualifies.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing URL returns False before any parsing, which is what the Url setter sees
            ' while the base URL is still unset during construction.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The one-argument Uri constructor needs an absolute URI. A relative or malformed
            ' string throws UriFormatException, which reaches the constructor or Url setter that
            ' called this.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Both conditions held, so default credentials may be switched on for this
                ' endpoint.
                Return true
            End If
            ' Any other host or a port below 1024 counts as non-local.
            Return false
        End Function
    End Class
    
End Namespace
