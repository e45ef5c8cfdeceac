' Defines the XML message types for a SOAP web service client and the event argument classes that
' return the results of asynchronous calls. Each request class carries the same four strings
' (authuser, authpass, client_id, throttle), and each response class carries transaction id and
' time strings plus an array of action, message, person or person_plus_officials records. Every
' member of these request and response classes is a private field behind a pass-through property
' that XmlSerializer reads and writes by name. When an asynchronous call finishes, its handler
' receives one of the CompletedEventArgs classes, whose Result property first raises any stored
' error or cancellation and then casts element 0 of the stored results array to the matching
' response type. Option Strict Off permits implicit narrowing and late binding here, although the
' conversions in this code are written out with CType.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CapWiz
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class get_person_activityResponse
        
        ''' <summary>
        ''' Holds one person's activity reply as XmlSerializer fills it: three identity strings, two
        ''' record arrays and the transaction id and time. No property validates or trims anything,
        ''' so callers see exactly what the XML held, or Nothing for any element that was absent.
        ''' </summary>
        Private external_idField As String
        
        Private capwiz_idField As String
        
        Private email_addressField As String
        
        ''' <summary>
        ''' XmlArrayItem on the matching property makes the serializer use a wrapper element with
        ''' one child per action, and null entries are not written. When the wrapper is missing from
        ''' a reply, this field stays Nothing, so test for Nothing before looping.
        ''' </summary>
        Private actions_takenField() As action
        
        ''' <summary>
        ''' Same wrapper-and-items layout as actions_taken, but for message records; the
        ''' get_latest_messagesResponse array uses this same item type, so one routine can read
        ''' both.
        ''' </summary>
        Private messages_sentField() As message
        
        Private transaction_idField As String
        
        ''' <summary>
        ''' Kept as text rather than a date. Nothing in these classes parses it, so any conversion
        ''' to DateTime, along with its format and time-zone handling, belongs to the caller.
        ''' </summary>
        Private transaction_timeField As String
        
        '''<remarks/>
        Public Property external_id() As String
            Get
                Return Me.external_idField
            End Get
            Set
                Me.external_idField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property capwiz_id() As String
            Get
                Return Me.capwiz_idField
            End Get
            Set
                Me.capwiz_idField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property email_address() As String
            Get
                Return Me.email_addressField
            End Get
            Set
                Me.email_addressField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property actions_taken() As action()
            Get
                Return Me.actions_takenField
            End Get
            Set
                ' The setter keeps the caller's array reference rather than a copy, so later
                ' changes to that array's elements show through this property.
                Me.actions_takenField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property messages_sent() As message()
            Get
                Return Me.messages_sentField
            End Get
            Set
                Me.messages_sentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property transaction_id() As String
            Get
                Return Me.transaction_idField
            End Get
            Set
                Me.transaction_idField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property transaction_time() As String
            Get
                Return Me.transaction_timeField
            End Get
            Set
                Me.transaction_timeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class get_latest_people
        
        ''' <summary>
        ''' Request body holding four plain strings. Its members match those of the other four
        ''' request classes in this namespace one for one, yet each class is a separate type with no
        ''' shared base, so an instance of one cannot be passed where another is expected.
        ''' </summary>
        Private authuserField As String
        
        ''' <summary>
        ''' Held as plain text like the other members. When it is left as Nothing, the serializer
        ''' writes no element for it.
        ''' </summary>
        Private authpassField As String
        
        Private client_idField As String
        
        ''' <summary>
        ''' A string rather than a number, so whatever text is set goes out unchanged; this class
        ''' enforces no numeric range or format on it.
        ''' </summary>
        Private throttleField As String
        
        '''<remarks/>
        Public Property authuser() As String
            Get
                Return Me.authuserField
            End Get
            Set
                Me.authuserField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property authpass() As String
            Get
                Return Me.authpassField
            End Get
            Set
                Me.authpassField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property client_id() As String
            Get
                Return Me.client_idField
            End Get
            Set
                Me.client_idField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property throttle() As String
            Get
                Return Me.throttleField
            End Get
            Set
                Me.throttleField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class get_latest_peopleResponse
        
        ''' <summary>
        ''' Reply holding a status message, the transaction id and time, and an array of person
        ''' records. status_msg is copied in as text and never inspected by these classes, so any
        ''' success test on it is up to the caller.
        ''' </summary>
        Private status_msgField As String
        
        Private transaction_idField As String
        
        Private transaction_timeField As String
        
        ''' <summary>
        ''' Person records arrive under a wrapper element named after the people property. A reply
        ''' without that wrapper leaves this field Nothing, not an empty array.
        ''' </summary>
        Private peopleField() As person
        
        '''<remarks/>
        Public Property status_msg() As String
            Get
                Return Me.status_msgField
            End Get
            Set
                Me.status_msgField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property transaction_id() As String
            Get
                Return Me.transaction_idField
            End Get
            Set
                Me.transaction_idField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property transaction_time() As String
            Get
                Return Me.transaction_timeField
            End Get
            Set
                Me.transaction_timeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property people() As person()
            Get
                ' Returns the stored array itself rather than a copy, so a caller that changes its
                ' elements changes this response object.
                Return Me.peopleField
            End Get
            Set
                Me.peopleField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class get_latest_people_plus
        
        ''' <summary>
        ''' Same four request strings as get_latest_people with no behavior of its own; the two
        ''' classes differ only as types.
        ''' </summary>
        Private authuserField As String
        
        Private authpassField As String
        
        Private client_idField As String
        
        Private throttleField As String
        
        '''<remarks/>
        Public Property authuser() As String
            Get
                Return Me.authuserField
            End Get
            Set
                Me.authuserField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property authpass() As String
            Get
                Return Me.authpassField
            End Get
            Set
                Me.authpassField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property client_id() As String
            Get
                Return Me.client_idField
            End Get
            Set
                Me.client_idField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property throttle() As String
            Get
                Return Me.throttleField
            End Get
            Set
                Me.throttleField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class get_latest_people_plusResponse
        
        ''' <summary>
        ''' Mirrors get_latest_peopleResponse member for member, including the person array. Code
        ''' written for one must still be retyped for the other, because the two share no base class
        ''' or interface.
        ''' </summary>
        Private status_msgField As String
        
        Private transaction_idField As String
        
        Private transaction_timeField As String
        
        Private peopleField() As person
        
        '''<remarks/>
        Public Property status_msg() As String
            Get
                Return Me.status_msgField
            End Get
            Set
                Me.status_msgField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property transaction_id() As String
            Get
                Return Me.transaction_idField
            End Get
            Set
                Me.transaction_idField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property transaction_time() As String
            Get
                Return Me.transaction_timeField
            End Get
            Set
                Me.transaction_timeField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class get_officials_for_latest_people
        
        ''' <summary>
        ''' Another request class with the same four pass-through strings. A Nothing value in any of
        ''' them simply leaves that element out of the serialized request.
        ''' </summary>
        Private authuserField As String
        
        Private authpassField As String
        
        Private client_idField As String
        
        Private throttleField As String
        
        '''<remarks/>
        Public Property authuser() As String
            Get
                Return Me.authuserField
            End Get
            Set
                Me.authuserField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property authpass() As String
            Get
                Return Me.authpassField
            End Get
            Set
                Me.authpassField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property client_id() As String
            Get
                Return Me.client_idField
            End Get
            Set
                Me.client_idField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property throttle() As String
            Get
                Return Me.throttleField
            End Get
            Set
                Me.throttleField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class get_officials_for_latest_peopleResponse
        
        ''' <summary>
        ''' Reply whose array holds person_plus_officials items rather than person items, so code
        ''' written for the person arrays of the other replies cannot take this array directly.
        ''' </summary>
        Private status_msgField As String
        
        Private transaction_idField As String
        
        Private transaction_timeField As String
        
        ''' <summary>
        ''' The wrapper element takes the people_with_officials property name by default, and items
        ''' marked IsNullable false are never written as nil entries.
        ''' </summary>
        Private people_with_officialsField() As person_plus_officials
        
        '''<remarks/>
        Public Property status_msg() As String
            Get
                Return Me.status_msgField
            End Get
            Set
                Me.status_msgField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property transaction_id() As String
            Get
                Return Me.transaction_idField
            End Get
            Set
                Me.transaction_idField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property transaction_time() As String
            Get
                Return Me.transaction_timeField
            End Get
            Set
                Me.transaction_timeField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class get_latest_actions
        
        ''' <summary>
        ''' Request class for the latest-actions call, with the same credential, client id and
        ''' throttle strings as the other requests.
        ''' </summary>
        Private authuserField As String
        
        Private authpassField As String
        
        Private client_idField As String
        
        Private throttleField As String
        
        '''<remarks/>
        Public Property authuser() As String
            Get
                Return Me.authuserField
            End Get
            Set
                Me.authuserField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property authpass() As String
            Get
                Return Me.authpassField
            End Get
            Set
                Me.authpassField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property client_id() As String
            Get
                Return Me.client_idField
            End Get
            Set
                Me.client_idField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property throttle() As String
            Get
                Return Me.throttleField
            End Get
            Set
                Me.throttleField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class get_latest_actionsResponse
        
        ''' <summary>
        ''' Same kinds of members as the people replies, but transaction_id and transaction_time are
        ''' declared before status_msg here. Apart from that order, the class is the same set of
        ''' pass-through strings plus a record array.
        ''' </summary>
        Private transaction_idField As String
        
        Private transaction_timeField As String
        
        Private status_msgField As String
        
        ''' <summary>
        ''' Uses the same action item type as get_person_activityResponse.actions_taken, so one
        ''' handler can process records from either reply.
        ''' </summary>
        Private actionsField() As action
        
        '''<remarks/>
        Public Property transaction_id() As String
            Get
                Return Me.transaction_idField
            End Get
            Set
                Me.transaction_idField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property transaction_time() As String
            Get
                Return Me.transaction_timeField
            End Get
            Set
                Me.transaction_timeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property status_msg() As String
            Get
                Return Me.status_msgField
            End Get
            Set
                Me.status_msgField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class get_latest_messages
        
        ''' <summary>
        ''' Request class for the latest-messages call; its members behave exactly like those of
        ''' get_latest_actions.
        ''' </summary>
        Private authuserField As String
        
        Private authpassField As String
        
        Private client_idField As String
        
        Private throttleField As String
        
        '''<remarks/>
        Public Property authuser() As String
            Get
                Return Me.authuserField
            End Get
            Set
                Me.authuserField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property authpass() As String
            Get
                Return Me.authpassField
            End Get
            Set
                Me.authpassField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property client_id() As String
            Get
                Return Me.client_idField
            End Get
            Set
                Me.client_idField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property throttle() As String
            Get
                Return Me.throttleField
            End Get
            Set
                Me.throttleField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class get_latest_messagesResponse
        
        ''' <summary>
        ''' Reply laid out like get_latest_actionsResponse, with a message array in place of the
        ''' action array.
        ''' </summary>
        Private transaction_idField As String
        
        Private transaction_timeField As String
        
        Private status_msgField As String
        
        ''' <summary>
        ''' Stays Nothing when the reply has no messages wrapper element, so callers should check
        ''' before using Length or For Each.
        ''' </summary>
        Private messagesField() As message
        
        '''<remarks/>
        Public Property transaction_id() As String
            Get
                Return Me.transaction_idField
            End Get
            Set
                Me.transaction_idField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property transaction_time() As String
            Get
                Return Me.transaction_timeField
            End Get
            Set
                Me.transaction_timeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property status_msg() As String
            Get
                Return Me.status_msgField
            End Get
            Set
                Me.status_msgField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class testCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw results array of a finished asynchronous call exactly as passed in. Only
        ''' element 0 is ever read, as the response; any further elements go unused.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can build one. The base constructor stores the
        ''' error, the cancel flag and the user state that RaiseExceptionIfNecessary checks later.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the array reference without copying or checking it. A Nothing or empty array
            ' is accepted here and only fails later, when Result reads element 0.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As testResponse
            Get
                ' Runs before any cast. AsyncCompletedEventArgs throws a TargetInvocationException
                ' wrapping Error when the call failed, and an InvalidOperationException when it
                ' was cancelled, so handlers can check Error and Cancelled first instead of
                ' catching here.
                Me.RaiseExceptionIfNecessary
                ' CType gives Nothing when element 0 is Nothing and throws InvalidCastException
                ' when it holds another type. A Nothing array throws NullReferenceException and an
                ' empty array throws IndexOutOfRangeException.
                Return CType(Me.results(0),testResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class test_authCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same pattern as testCompletedEventArgs, with Result typed to test_authResponse.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The exception, cancelled and userState arguments go straight to AsyncCompletedEventArgs,
        ''' which exposes them as Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As test_authResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Worked case: if the call succeeded and results holds one test_authResponse, that
                ' object is returned. If Error was set, the line above throws and this cast is
                ' never reached.
                Return CType(Me.results(0),test_authResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class reset_sync_windowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Completion data for reset_sync_window replies. As in the other wrappers, the whole
        ''' results array is kept but only element 0 matters.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Because the reference is shared, a change the producer makes to element 0 after
            ' construction is what Result will return.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As reset_sync_windowResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Each read of Result repeats the error check and the cast, and nothing is cached.
                ' Two reads return the same object only while element 0 is unchanged.
                Return CType(Me.results(0),reset_sync_windowResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class get_person_informationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Completion data for a person information call; the typed reply is reached only through
        ''' Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Parameters arrive as results, exception, cancelled, userState, and only the last three
        ''' go to the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As get_person_informationResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' For a cancelled call, the line above throws before this cast, so Cancelled and
                ' UserState remain the only way to inspect such a call.
                Return CType(Me.results(0),get_person_informationResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class get_person_information_plusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Completion data for the _plus person information call, built the same way as the plain
        ''' one.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As get_person_information_plusResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Element 0 must hold a get_person_information_plusResponse or Nothing, otherwise
                ' this cast throws InvalidCastException.
                Return CType(Me.results(0),get_person_information_plusResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class get_person_officialsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Completion data for the person officials call; the same rules for error, cancellation
        ''' and element 0 apply.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As get_person_officialsResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' When the call succeeded but element 0 is Nothing, this returns Nothing rather
                ' than throwing, so handlers should test the result before reading its members.
                Return CType(Me.results(0),get_person_officialsResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class get_person_activityCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Completion data whose Result is the get_person_activityResponse defined above, with its
        ''' action and message arrays.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As get_person_activityResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' A Result obtained here can still have actions_taken or messages_sent set to
                ' Nothing, so a successful call does not mean the arrays exist.
                Return CType(Me.results(0),get_person_activityResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class get_latest_peopleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Completion data for the latest-people call, typed to get_latest_peopleResponse.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As get_latest_peopleResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the response object held in the array, not a copy, so edits a handler
                ' makes to its people array are visible to any other holder of the same object.
                Return CType(Me.results(0),get_latest_peopleResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class get_latest_people_plusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Completion data for the _plus latest-people call; only the Result type differs from
        ''' get_latest_peopleCompletedEventArgs.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As get_latest_people_plusResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Worked case: with Error Nothing, Cancelled False and element 0 holding a
                ' get_latest_people_plusResponse, this returns that object unchanged.
                Return CType(Me.results(0),get_latest_people_plusResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class get_officials_for_latest_peopleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Completion data whose Result carries person_plus_officials records.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As get_officials_for_latest_peopleResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' An error stored in the base class is rethrown wrapped in
                ' TargetInvocationException by the line above, so the original exception is found
                ' in InnerException or in Error.
                Return CType(Me.results(0),get_officials_for_latest_peopleResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class get_latest_actionsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Completion data for the latest-actions call, typed to get_latest_actionsResponse.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As get_latest_actionsResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Same check-then-cast order as every wrapper here: checking first means a failed
                ' call never exposes a half-filled response.
                Return CType(Me.results(0),get_latest_actionsResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class get_latest_messagesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Completion data for the latest-messages call.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As get_latest_messagesResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as get_latest_messagesResponse, or Nothing when element 0 is
                ' Nothing; its messages array may itself be Nothing.
                Return CType(Me.results(0),get_latest_messagesResponse)
            End Get
        End Property
    End Class
End Namespace
