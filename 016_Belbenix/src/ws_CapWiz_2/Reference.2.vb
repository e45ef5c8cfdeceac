' Defines the XML-serializable message shapes for several SOAP operations and the completion
' arguments for their event-based asynchronous calls. Request classes such as get_person_activity
' and get_latest_people hold credentials, a client id and query values as strings. Response
' classes hold a transaction id and time, usually a status message, and arrays of action, message,
' person or person_plus_officials records. Every property only reads or writes its private backing
' field, so XmlSerializer moves values in and out with no checks or conversions. Each
' CompletedEventArgs class keeps the results array it is given and exposes element 0, cast to its
' response type, after rethrowing any stored error or cancellation.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ws_CapWiz_2
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Partial Public Class get_person_activity
        
        ''' <summary>
        ''' Written as the authuser element. With no IsNullable setting, XmlSerializer leaves a
        ''' member out of the request when it is Nothing, so an unset credential is absent rather
        ''' than sent as an empty element.
        ''' </summary>
        Private authuserField As String
        
        ''' <summary>
        ''' The password is an ordinary string and is written into the request body exactly as set.
        ''' Nothing in this class transforms or clears it.
        ''' </summary>
        Private authpassField As String
        
        ''' <summary>
        ''' client_id is a string whatever the service expects it to contain, so no format check
        ''' happens before the request is sent.
        ''' </summary>
        Private client_idField As String
        
        ''' <summary>
        ''' id_type and id_value are independent strings. The class does not require both to be set
        ''' or check one against the other, so a half-filled pair is sent as it is.
        ''' </summary>
        Private id_typeField As String
        
        Private id_valueField As String
        
        ''' <summary>
        ''' Each property here passes straight through to its backing field. XmlSerializer names the
        ''' element after the public property, so renaming a property changes the element name on
        ''' the wire.
        ''' </summary>
        Public Property authuser() As String
            Get
                Return Me.authuserField
            End Get
            Set
                Me.authuserField = value
            End Set
        End Property
        
        Public Property authpass() As String
            Get
                Return Me.authpassField
            End Get
            Set
                Me.authpassField = value
            End Set
        End Property
        
        Public Property client_id() As String
            Get
                Return Me.client_idField
            End Get
            Set
                Me.client_idField = value
            End Set
        End Property
        
        Public Property id_type() As String
            Get
                Return Me.id_typeField
            End Get
            Set
                Me.id_typeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting id_value to Nothing drops the element from the request, which differs from
        ''' setting it to an empty string.
        ''' </summary>
        Public Property id_value() As String
            Get
                Return Me.id_valueField
            End Get
            Set
                Me.id_valueField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Partial Public Class get_person_activityResponse
        
        ''' <summary>
        ''' XmlSerializer fills these fields from the reply. Any element the reply omits leaves its
        ''' field as Nothing, so callers must check before use.
        ''' </summary>
        Private external_idField As String
        
        Private capwiz_idField As String
        
        ''' <summary>
        ''' email_address is kept as received and is not validated.
        ''' </summary>
        Private email_addressField As String
        
        ''' <summary>
        ''' Read from a wrapper element named actions_taken with one child per item. An absent
        ''' wrapper leaves this Nothing, while an empty wrapper gives a zero-length array, so test
        ''' for Nothing before taking Length.
        ''' </summary>
        Private actions_takenField() As action
        
        Private messages_sentField() As message
        
        ''' <summary>
        ''' transaction_id and transaction_time are plain strings returned with the reply. This
        ''' class does not relate them to any request value.
        ''' </summary>
        Private transaction_idField As String
        
        ''' <summary>
        ''' No date parsing is done on transaction_time. Comparing or sorting times needs an
        ''' explicit parse by the caller, because string order need not match time order.
        ''' </summary>
        Private transaction_timeField As String
        
        Public Property external_id() As String
            Get
                Return Me.external_idField
            End Get
            Set
                Me.external_idField = value
            End Set
        End Property
        
        Public Property capwiz_id() As String
            Get
                Return Me.capwiz_idField
            End Get
            Set
                Me.capwiz_idField = value
            End Set
        End Property
        
        Public Property email_address() As String
            Get
                Return Me.email_addressField
            End Get
            Set
                Me.email_addressField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With IsNullable:=false on the item attribute, a Nothing entry is skipped when writing
        ''' instead of being emitted as a nil element. For example, an array of three with one
        ''' Nothing entry writes two items.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property actions_taken() As action()
            Get
                Return Me.actions_takenField
            End Get
            Set
                Me.actions_takenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' messages_sent follows the same wrapper-and-item rule as actions_taken, using message as
        ''' the item type. The two arrays are independent and need not have matching lengths.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property messages_sent() As message()
            Get
                Return Me.messages_sentField
            End Get
            Set
                Me.messages_sentField = value
            End Set
        End Property
        
        Public Property transaction_id() As String
            Get
                Return Me.transaction_idField
            End Get
            Set
                Me.transaction_idField = value
            End Set
        End Property
        
        Public Property transaction_time() As String
            Get
                Return Me.transaction_timeField
            End Get
            Set
                Me.transaction_timeField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Partial Public Class get_latest_people
        
        ''' <summary>
        ''' get_latest_people repeats the credential fields of get_person_activity but has throttle
        ''' instead of an id pair. The two classes share no base type, so a change to the credential
        ''' members must be made in each of them.
        ''' </summary>
        Private authuserField As String
        
        Private authpassField As String
        
        Private client_idField As String
        
        ''' <summary>
        ''' throttle is typed as a string, so any numeric limit it stands for is not parsed or
        ''' range-checked before sending. Nothing omits the element entirely.
        ''' </summary>
        Private throttleField As String
        
        Public Property authuser() As String
            Get
                Return Me.authuserField
            End Get
            Set
                Me.authuserField = value
            End Set
        End Property
        
        Public Property authpass() As String
            Get
                Return Me.authpassField
            End Get
            Set
                Me.authpassField = value
            End Set
        End Property
        
        Public Property client_id() As String
            Get
                Return Me.client_idField
            End Get
            Set
                Me.client_idField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An empty string is still written as an element, unlike Nothing, so the two are not
        ''' interchangeable when the limit is meant to be left out.
        ''' </summary>
        Public Property throttle() As String
            Get
                Return Me.throttleField
            End Get
            Set
                Me.throttleField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Partial Public Class get_latest_peopleResponse
        
        ''' <summary>
        ''' status_msg arrives as free text alongside the data. Nothing in this class interprets it,
        ''' so the caller must decide whether the reply signals success.
        ''' </summary>
        Private status_msgField As String
        
        Private transaction_idField As String
        
        Private transaction_timeField As String
        
        ''' <summary>
        ''' people carries the records of this call. The Nothing, empty-wrapper and Nothing-item
        ''' cases behave as they do for actions_taken.
        ''' </summary>
        Private peopleField() As person
        
        Public Property status_msg() As String
            Get
                Return Me.status_msgField
            End Get
            Set
                Me.status_msgField = value
            End Set
        End Property
        
        Public Property transaction_id() As String
            Get
                Return Me.transaction_idField
            End Get
            Set
                Me.transaction_idField = value
            End Set
        End Property
        
        Public Property transaction_time() As String
            Get
                Return Me.transaction_timeField
            End Get
            Set
                Me.transaction_timeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The wrapper element takes the name people from this property, and each person child
        ''' becomes one array slot.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property people() As person()
            Get
                Return Me.peopleField
            End Get
            Set
                Me.peopleField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Partial Public Class get_latest_people_plusResponse
        
        ''' <summary>
        ''' Has the same members as get_latest_peopleResponse but is a separate type mapped to its
        ''' own response element. Values cannot be assigned from one to the other without copying
        ''' member by member.
        ''' </summary>
        Private status_msgField As String
        
        Private transaction_idField As String
        
        Private transaction_timeField As String
        
        ''' <summary>
        ''' Uses the same person item type as the plain variant. Code that walks the records can
        ''' serve both responses if it takes person() rather than the response class.
        ''' </summary>
        Private peopleField() As person
        
        Public Property status_msg() As String
            Get
                Return Me.status_msgField
            End Get
            Set
                Me.status_msgField = value
            End Set
        End Property
        
        Public Property transaction_id() As String
            Get
                Return Me.transaction_idField
            End Get
            Set
                Me.transaction_idField = value
            End Set
        End Property
        
        Public Property transaction_time() As String
            Get
                Return Me.transaction_timeField
            End Get
            Set
                Me.transaction_timeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same wrapper and item handling as people in get_latest_peopleResponse.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property people() As person()
            Get
                Return Me.peopleField
            End Get
            Set
                Me.peopleField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Partial Public Class get_officials_for_latest_peopleResponse
        
        ''' <summary>
        ''' Unlike the two people responses, this one carries person_plus_officials records, so its
        ''' array property and wrapper element are named people_with_officials.
        ''' </summary>
        Private status_msgField As String
        
        Private transaction_idField As String
        
        Private transaction_timeField As String
        
        ''' <summary>
        ''' A missing people_with_officials element leaves this Nothing even when status_msg is
        ''' present, so check both.
        ''' </summary>
        Private people_with_officialsField() As person_plus_officials
        
        Public Property status_msg() As String
            Get
                Return Me.status_msgField
            End Get
            Set
                Me.status_msgField = value
            End Set
        End Property
        
        Public Property transaction_id() As String
            Get
                Return Me.transaction_idField
            End Get
            Set
                Me.transaction_idField = value
            End Set
        End Property
        
        Public Property transaction_time() As String
            Get
                Return Me.transaction_timeField
            End Get
            Set
                Me.transaction_timeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The wrapper element name comes from the property name people_with_officials. Renaming
        ''' the property would stop replies from matching it.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property people_with_officials() As person_plus_officials()
            Get
                Return Me.people_with_officialsField
            End Get
            Set
                Me.people_with_officialsField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Partial Public Class get_latest_actionsResponse
        
        ''' <summary>
        ''' The transaction fields come before status_msg here, unlike the people responses. Each
        ''' response is its own type, so code must not assume a shared layout or a common base
        ''' class.
        ''' </summary>
        Private transaction_idField As String
        
        Private transaction_timeField As String
        
        Private status_msgField As String
        
        ''' <summary>
        ''' actions uses the same action item type as actions_taken in get_person_activityResponse,
        ''' so one record handler can serve both calls.
        ''' </summary>
        Private actionsField() As action
        
        Public Property transaction_id() As String
            Get
                Return Me.transaction_idField
            End Get
            Set
                Me.transaction_idField = value
            End Set
        End Property
        
        Public Property transaction_time() As String
            Get
                Return Me.transaction_timeField
            End Get
            Set
                Me.transaction_timeField = value
            End Set
        End Property
        
        Public Property status_msg() As String
            Get
                Return Me.status_msgField
            End Get
            Set
                Me.status_msgField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same wrapper rules as the other arrays, so a reply without actions gives Nothing rather
        ''' than an empty array.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property actions() As action()
            Get
                Return Me.actionsField
            End Get
            Set
                Me.actionsField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Partial Public Class get_latest_messagesResponse
        
        ''' <summary>
        ''' Matches get_latest_actionsResponse member for member, with a message array in place of
        ''' the action array.
        ''' </summary>
        Private transaction_idField As String
        
        Private transaction_timeField As String
        
        Private status_msgField As String
        
        ''' <summary>
        ''' Uses the same message item type as messages_sent in get_person_activityResponse.
        ''' </summary>
        Private messagesField() As message
        
        Public Property transaction_id() As String
            Get
                Return Me.transaction_idField
            End Get
            Set
                Me.transaction_idField = value
            End Set
        End Property
        
        Public Property transaction_time() As String
            Get
                Return Me.transaction_timeField
            End Get
            Set
                Me.transaction_timeField = value
            End Set
        End Property
        
        Public Property status_msg() As String
            Get
                Return Me.status_msgField
            End Get
            Set
                Me.status_msgField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An empty messages wrapper yields a zero-length array. An absent one yields Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property messages() As message()
            Get
                Return Me.messagesField
            End Get
            Set
                Me.messagesField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Partial Class testCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the array reference passed in, not a copy. Only index 0 is ever read, and any
        ''' further slots are ignored.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly builds these arguments. The exception, cancelled
        ''' and userState values go to the base class, which reports them through Error, Cancelled
        ''' and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored without inspection whatever the outcome. The guard in Result decides whether
            ' the array is ever indexed.
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Gives the only typed access to the reply. Reading it after a failed or cancelled call
        ''' throws rather than returning Nothing, so handlers should test Error and Cancelled first.
        ''' </summary>
        Public ReadOnly Property Result() As testResponse
            Get
                ' Throws TargetInvocationException with Error as its inner exception when Error is
                ' set, or InvalidOperationException when Cancelled is True, before results is
                ' touched. A cancelled call whose results is Nothing therefore gives that
                ' exception, not a NullReferenceException.
                Me.RaiseExceptionIfNecessary
                ' Given results = {r} where r is a testResponse, this returns r. A Nothing element
                ' returns Nothing, an object of another type raises InvalidCastException, and an
                ' empty array raises IndexOutOfRangeException.
                Return CType(Me.results(0),testResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Partial Class test_authCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as testCompletedEventArgs. Only the cast target, test_authResponse, differs,
        ''' so a results array built for a different operation fails the cast here.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As test_authResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast happens only after the error and cancellation check, as in every Result
                ' here.
                Return CType(Me.results(0),test_authResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Partial Class reset_sync_windowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Kept by reference like the other results arrays. Result reads slot 0 as
        ''' reset_sync_windowResponse.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As reset_sync_windowResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),reset_sync_windowResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Partial Class get_person_informationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The plain and _plus person information arguments are distinct types, so a handler
        ''' written for one cannot receive the other.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As get_person_informationResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),get_person_informationResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Partial Class get_person_information_plusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 must be a get_person_information_plusResponse, or Result raises
        ''' InvalidCastException.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As get_person_information_plusResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),get_person_information_plusResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Partial Class get_person_officialsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 is cast to get_person_officialsResponse after the usual guard.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As get_person_officialsResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),get_person_officialsResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Partial Class get_person_activityCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the get_person_activityResponse defined above, whose actions_taken and
        ''' messages_sent arrays may each be Nothing when the reply lacks them.
        ''' </summary>
        Public ReadOnly Property Result() As get_person_activityResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),get_person_activityResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Partial Class get_latest_peopleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Pairs with get_latest_peopleResponse. After reading Result, check status_msg and whether
        ''' people is Nothing before iterating.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As get_latest_peopleResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),get_latest_peopleResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Partial Class get_latest_people_plusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Yields get_latest_people_plusResponse, which is not assignable to
        ''' get_latest_peopleResponse despite having the same members.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As get_latest_people_plusResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),get_latest_people_plusResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Partial Class get_officials_for_latest_peopleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result yields a reply whose people_with_officials array needs the same Nothing check as
        ''' the other arrays.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As get_officials_for_latest_peopleResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),get_officials_for_latest_peopleResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Partial Class get_latest_actionsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result yields get_latest_actionsResponse after the shared error and cancellation check.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As get_latest_actionsResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),get_latest_actionsResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Partial Class get_latest_messagesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The last of the argument classes. Result reads slot 0 as get_latest_messagesResponse,
        ''' and any other slots are ignored.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As get_latest_messagesResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),get_latest_messagesResponse)
            End Get
        End Property
    End Class
    
End Namespace
