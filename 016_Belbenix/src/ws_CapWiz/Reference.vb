' Defines the data shapes exchanged with a SOAP web service through System.Web.Services and
' XmlSerializer. Five property-bag classes hold person, official, action and message records as
' strings, with one Object member, and do no validation. Whatever XmlSerializer reads from a
' response is exactly what callers see. The CompletedEventArgs subclasses each keep the raw Object
' array they were built with and expose each slot through a read-only property. That property
' first calls RaiseExceptionIfNecessary and then casts a fixed index, so correctness depends on
' the array being packed in the exact index order the properties assume.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ws_CapWiz

    ''' <summary>
    ''' Person record carrying a custom_fields value. The XmlType attribute places it in the
    ''' service's XML namespace so serialized elements match the schema. Serializable also allows
    ''' binary serialization. It repeats every field of personObject and adds custom_fields, but the
    ''' two classes share no base type, so code that takes one cannot accept the other without
    ''' copying each property by hand.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://capwiz.com/XC/SOAP/Services")>  _
    Public Class personPlusObject

        ''' <summary>
        ''' Backing fields start as Nothing, and the setters below store values unchanged. An
        ''' element absent from the XML is not set by XmlSerializer, so it stays Nothing rather than
        ''' becoming an empty string.
        ''' </summary>
        Private external_idField As String

        ''' <summary>
        ''' external_id and capwiz_id are independent strings; nothing here ties them together or
        ''' checks that either one is filled in.
        ''' </summary>
        Private capwiz_idField As String

        Private email_addressField As String

        Private honorificField As String

        Private first_nameField As String

        Private last_nameField As String

        Private subscription_statusField As String

        Private federal_districtField As String

        Private state_district_lowerField As String

        Private state_district_upperField As String

        Private addressField As String

        Private cityField As String

        Private stateField As String

        Private zipField As String

        Private countryField As String

        Private phoneField As String

        Private faxField As String

        ''' <summary>
        ''' Kept as text rather than a DateTime, so no parsing or time-zone conversion happens here.
        ''' Callers must parse it themselves and handle a Nothing or malformed value.
        ''' </summary>
        Private last_updateField As String

        ''' <summary>
        ''' Typed as Object, so its runtime type depends on how XmlSerializer reads the element.
        ''' Callers must test the type before casting. Storing an object of a type the serializer
        ''' was not told about can make serialization throw.
        ''' </summary>
        Private custom_fieldsField As Object

        ''' <summary>
        ''' Every property in these five classes is a plain pass-through to its backing field, with
        ''' no trimming, null check or change notification. XmlSerializer uses the property name as
        ''' the element name, so renaming a property changes the XML it reads and writes.
        ''' </summary>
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

        ''' <summary>
        ''' Not validated as an address; Nothing and an empty string are both possible and are
        ''' distinct values.
        ''' </summary>
        Public Property email_address() As String
            Get
                Return Me.email_addressField
            End Get
            Set
                Me.email_addressField = value
            End Set
        End Property

        Public Property honorific() As String
            Get
                Return Me.honorificField
            End Get
            Set
                Me.honorificField = value
            End Set
        End Property

        Public Property first_name() As String
            Get
                Return Me.first_nameField
            End Get
            Set
                Me.first_nameField = value
            End Set
        End Property

        Public Property last_name() As String
            Get
                Return Me.last_nameField
            End Get
            Set
                Me.last_nameField = value
            End Set
        End Property

        ''' <summary>
        ''' Free-form string; no set of allowed values is enforced, so compare it with whatever
        ''' spelling and casing the service actually sends.
        ''' </summary>
        Public Property subscription_status() As String
            Get
                Return Me.subscription_statusField
            End Get
            Set
                Me.subscription_statusField = value
            End Set
        End Property

        ''' <summary>
        ''' Districts are strings, so 7 and 07 compare as different values unless the caller
        ''' normalizes them first.
        ''' </summary>
        Public Property federal_district() As String
            Get
                Return Me.federal_districtField
            End Get
            Set
                Me.federal_districtField = value
            End Set
        End Property

        Public Property state_district_lower() As String
            Get
                Return Me.state_district_lowerField
            End Get
            Set
                Me.state_district_lowerField = value
            End Set
        End Property

        Public Property state_district_upper() As String
            Get
                Return Me.state_district_upperField
            End Get
            Set
                Me.state_district_upperField = value
            End Set
        End Property

        Public Property address() As String
            Get
                Return Me.addressField
            End Get
            Set
                Me.addressField = value
            End Set
        End Property

        Public Property city() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property

        Public Property state() As String
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property

        ''' <summary>
        ''' A string, so leading zeros and extended formats survive; no format is checked.
        ''' </summary>
        Public Property zip() As String
            Get
                Return Me.zipField
            End Get
            Set
                Me.zipField = value
            End Set
        End Property

        Public Property country() As String
            Get
                Return Me.countryField
            End Get
            Set
                Me.countryField = value
            End Set
        End Property

        Public Property phone() As String
            Get
                Return Me.phoneField
            End Get
            Set
                Me.phoneField = value
            End Set
        End Property

        Public Property fax() As String
            Get
                Return Me.faxField
            End Get
            Set
                Me.faxField = value
            End Set
        End Property

        Public Property last_update() As String
            Get
                Return Me.last_updateField
            End Get
            Set
                Me.last_updateField = value
            End Set
        End Property

        ''' <summary>
        ''' Only this class has custom_fields. Copying a record into a personObject drops this
        ''' value, because that class has no matching member.
        ''' </summary>
        Public Property custom_fields() As Object
            Get
                Return Me.custom_fieldsField
            End Get
            Set
                Me.custom_fieldsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds the same eighteen string fields as personPlusObject, in the same order, without
    ''' custom_fields. It is the element type of the people arrays read by
    ''' get_latest_peopleCompletedEventArgs and get_latest_people_plusCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://capwiz.com/XC/SOAP/Services")>  _
    Public Class personObject

        ''' <summary>
        ''' Field order and names mirror personPlusObject; when adding a field, update both classes,
        ''' since nothing shared keeps them in step.
        ''' </summary>
        Private external_idField As String

        Private capwiz_idField As String

        Private email_addressField As String

        Private honorificField As String

        Private first_nameField As String

        Private last_nameField As String

        Private subscription_statusField As String

        Private federal_districtField As String

        ''' <summary>
        ''' Lower comes before upper here. The get_person_information result arrays, however, put
        ''' upper at index 8 and lower at index 9, so do not reorder either side to match the other.
        ''' </summary>
        Private state_district_lowerField As String

        Private state_district_upperField As String

        Private addressField As String

        Private cityField As String

        Private stateField As String

        Private zipField As String

        Private countryField As String

        Private phoneField As String

        Private faxField As String

        Private last_updateField As String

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

        Public Property honorific() As String
            Get
                Return Me.honorificField
            End Get
            Set
                Me.honorificField = value
            End Set
        End Property

        Public Property first_name() As String
            Get
                Return Me.first_nameField
            End Get
            Set
                Me.first_nameField = value
            End Set
        End Property

        Public Property last_name() As String
            Get
                Return Me.last_nameField
            End Get
            Set
                Me.last_nameField = value
            End Set
        End Property

        Public Property subscription_status() As String
            Get
                Return Me.subscription_statusField
            End Get
            Set
                Me.subscription_statusField = value
            End Set
        End Property

        Public Property federal_district() As String
            Get
                Return Me.federal_districtField
            End Get
            Set
                Me.federal_districtField = value
            End Set
        End Property

        Public Property state_district_lower() As String
            Get
                Return Me.state_district_lowerField
            End Get
            Set
                Me.state_district_lowerField = value
            End Set
        End Property

        Public Property state_district_upper() As String
            Get
                Return Me.state_district_upperField
            End Get
            Set
                Me.state_district_upperField = value
            End Set
        End Property

        Public Property address() As String
            Get
                Return Me.addressField
            End Get
            Set
                Me.addressField = value
            End Set
        End Property

        Public Property city() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property

        Public Property state() As String
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property

        Public Property zip() As String
            Get
                Return Me.zipField
            End Get
            Set
                Me.zipField = value
            End Set
        End Property

        Public Property country() As String
            Get
                Return Me.countryField
            End Get
            Set
                Me.countryField = value
            End Set
        End Property

        Public Property phone() As String
            Get
                Return Me.phoneField
            End Get
            Set
                Me.phoneField = value
            End Set
        End Property

        Public Property fax() As String
            Get
                Return Me.faxField
            End Get
            Set
                Me.faxField = value
            End Set
        End Property

        ''' <summary>
        ''' Read as text. Comparing two last_update values as strings orders them correctly only if
        ''' the service uses a fixed-width, most-significant-first format, which nothing here
        ''' guarantees.
        ''' </summary>
        Public Property last_update() As String
            Get
                Return Me.last_updateField
            End Get
            Set
                Me.last_updateField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Summary of one sent message with four strings. get_person_activityCompletedEventArgs exposes
    ''' an array of these as messages_sent. last_name here is a bare string with no link back to any
    ''' person record.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://capwiz.com/XC/SOAP/Services")>  _
    Public Class msgObject

        ''' <summary>
        ''' Stored as text like the other date fields, so sorting by it sorts lexically unless the
        ''' caller parses it first.
        ''' </summary>
        Private date_sentField As String

        Private subjectField As String

        Private last_nameField As String

        ''' <summary>
        ''' No status values are enforced; the string is whatever the service sent, including
        ''' Nothing when the element is absent.
        ''' </summary>
        Private delivery_statusField As String

        Public Property date_sent() As String
            Get
                Return Me.date_sentField
            End Get
            Set
                Me.date_sentField = value
            End Set
        End Property

        Public Property subject() As String
            Get
                Return Me.subjectField
            End Get
            Set
                Me.subjectField = value
            End Set
        End Property

        Public Property last_name() As String
            Get
                Return Me.last_nameField
            End Get
            Set
                Me.last_nameField = value
            End Set
        End Property

        Public Property delivery_status() As String
            Get
                Return Me.delivery_statusField
            End Get
            Set
                Me.delivery_statusField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One recorded action made of nine strings. get_person_activityCompletedEventArgs exposes an
    ''' array of these as actions_taken. Identifiers such as alert_id and message_id are strings, so
    ''' any numeric comparison needs parsing first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://capwiz.com/XC/SOAP/Services")>  _
    Public Class actionObject

        Private action_dateField As String

        Private recipient_fullField As String

        Private alertField As String

        Private subjectField As String

        ''' <summary>
        ''' Intended and actual delivery method are two independent strings; nothing here checks
        ''' that they agree or that either is set.
        ''' </summary>
        Private intended_delivery_methodField As String

        Private actual_delivery_methodField As String

        Private delivery_statusField As String

        ''' <summary>
        ''' alert and alert_id are separate fields, and no code here keeps them consistent with each
        ''' other.
        ''' </summary>
        Private alert_idField As String

        Private message_idField As String

        ''' <summary>
        ''' Same text-only date handling as date_sent in msgObject; the value is never parsed here.
        ''' </summary>
        Public Property action_date() As String
            Get
                Return Me.action_dateField
            End Get
            Set
                Me.action_dateField = value
            End Set
        End Property

        ''' <summary>
        ''' A single preformatted string. Unlike repObject, actionObject has no separate name parts,
        ''' so splitting it is left to the caller.
        ''' </summary>
        Public Property recipient_full() As String
            Get
                Return Me.recipient_fullField
            End Get
            Set
                Me.recipient_fullField = value
            End Set
        End Property

        Public Property alert() As String
            Get
                Return Me.alertField
            End Get
            Set
                Me.alertField = value
            End Set
        End Property

        Public Property subject() As String
            Get
                Return Me.subjectField
            End Get
            Set
                Me.subjectField = value
            End Set
        End Property

        Public Property intended_delivery_method() As String
            Get
                Return Me.intended_delivery_methodField
            End Get
            Set
                Me.intended_delivery_methodField = value
            End Set
        End Property

        Public Property actual_delivery_method() As String
            Get
                Return Me.actual_delivery_methodField
            End Get
            Set
                Me.actual_delivery_methodField = value
            End Set
        End Property

        Public Property delivery_status() As String
            Get
                Return Me.delivery_statusField
            End Get
            Set
                Me.delivery_statusField = value
            End Set
        End Property

        Public Property alert_id() As String
            Get
                Return Me.alert_idField
            End Get
            Set
                Me.alert_idField = value
            End Set
        End Property

        Public Property message_id() As String
            Get
                Return Me.message_idField
            End Get
            Set
                Me.message_idField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One official record. get_person_officialsCompletedEventArgs returns five of these in fixed,
    ''' separately named slots rather than as an array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://capwiz.com/XC/SOAP/Services")>  _
    Public Class repObject

        Private titleField As String

        Private first_nameField As String

        Private last_nameField As String

        Private partyField As String

        Private officeField As String

        Private districtField As String

        ''' <summary>
        ''' Held as a plain string; it is not parsed or validated as a URI, so building a link from
        ''' it must handle malformed or empty values.
        ''' </summary>
        Private urlField As String

        Private full_descriptionField As String

        Private seat_idField As String

        Public Property title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property

        Public Property first_name() As String
            Get
                Return Me.first_nameField
            End Get
            Set
                Me.first_nameField = value
            End Set
        End Property

        Public Property last_name() As String
            Get
                Return Me.last_nameField
            End Get
            Set
                Me.last_nameField = value
            End Set
        End Property

        ''' <summary>
        ''' Party is free text; no mapping to codes or abbreviations happens here.
        ''' </summary>
        Public Property party() As String
            Get
                Return Me.partyField
            End Get
            Set
                Me.partyField = value
            End Set
        End Property

        Public Property office() As String
            Get
                Return Me.officeField
            End Get
            Set
                Me.officeField = value
            End Set
        End Property

        Public Property district() As String
            Get
                Return Me.districtField
            End Get
            Set
                Me.districtField = value
            End Set
        End Property

        Public Property url() As String
            Get
                Return Me.urlField
            End Get
            Set
                Me.urlField = value
            End Set
        End Property

        Public Property full_description() As String
            Get
                Return Me.full_descriptionField
            End Get
            Set
                Me.full_descriptionField = value
            End Set
        End Property

        Public Property seat_id() As String
            Get
                Return Me.seat_idField
            End Get
            Set
                Me.seat_idField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Result of the test call. Slot 0 holds Result and slot 1 holds transaction_time. Unlike most
    ''' classes below, it has no transaction_id, so its layout is one slot shorter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class testCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The array handed in at completion. VB array assignment copies the reference, not the
        ''' elements, so later changes to that array show through the properties.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend, so only code in this assembly can build one. exception, cancelled and userState
        ''' go to AsyncCompletedEventArgs, which exposes them as Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Storing the array is all the constructor does. No slot is read or checked until a
            ' getter runs, so a short or mistyped array fails only at the first affected property.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' RaiseExceptionIfNecessary checks Error first and throws a
                ' TargetInvocationException wrapping it, then throws InvalidOperationException if
                ' Cancelled is set. Reading any result property of a failed or cancelled call
                ' therefore throws; check Error and Cancelled first to avoid it.
                Me.RaiseExceptionIfNecessary
                ' CType to String returns Nothing for a Nothing slot and converts a boxed number
                ' to text. It throws InvalidCastException for an incompatible object. An index
                ' past the array's end throws IndexOutOfRangeException, and a Nothing array throws
                ' NullReferenceException.
                Return CType(Me.results(0),String)
            End Get
        End Property

        Public ReadOnly Property transaction_time() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 1 here, whereas every class that also reports transaction_id puts
                ' transaction_time one slot later.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same pattern as testCompletedEventArgs plus transaction_id, which moves transaction_time
    ''' from slot 1 to slot 2. The array must be Result, transaction_id, transaction_time in that
    ''' order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class test_authCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' As in every class here, the array is kept by reference and not checked; its three
            ' slots are only read, one at a time, by the getters below.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property

        Public ReadOnly Property transaction_id() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 1. If a caller packs only two elements, this still works but
                ' transaction_time throws IndexOutOfRangeException at slot 2.
                Return CType(Me.results(1),String)
            End Get
        End Property

        Public ReadOnly Property transaction_time() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Twenty string slots, indexes 0 to 19. The eighteen person fields come first, then
    ''' transaction_id at 18 and transaction_time at 19. Every value is read by position, so
    ''' inserting or removing a slot shifts every later index.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class get_person_informationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property external_id() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 0 identifies the person on the caller's side; capwiz_id follows in slot 1
                ' and email_address in slot 2, the same first three slots used by the officials
                ' and activity results.
                Return CType(Me.results(0),String)
            End Get
        End Property

        Public ReadOnly Property capwiz_id() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property

        Public ReadOnly Property email_address() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property

        Public ReadOnly Property honorific() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3),String)
            End Get
        End Property

        Public ReadOnly Property first_name() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(4),String)
            End Get
        End Property

        Public ReadOnly Property last_name() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(5),String)
            End Get
        End Property

        Public ReadOnly Property subscription_status() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(6),String)
            End Get
        End Property

        Public ReadOnly Property federal_district() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(7),String)
            End Get
        End Property

        ''' <summary>
        ''' Upper is read from slot 8 and lower from slot 9, the reverse of their order in
        ''' personObject and personPlusObject. The index, not the declaration order elsewhere,
        ''' decides which value each property returns.
        ''' </summary>
        Public ReadOnly Property state_district_upper() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(8),String)
            End Get
        End Property

        Public ReadOnly Property state_district_lower() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(9),String)
            End Get
        End Property

        Public ReadOnly Property address() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Worked example: for a 20-element array r, address is r(10), city r(11), state
                ' r(12) and zip r(13). A 19-element array still serves all of these but makes
                ' transaction_time throw IndexOutOfRangeException.
                Return CType(Me.results(10),String)
            End Get
        End Property

        Public ReadOnly Property city() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(11),String)
            End Get
        End Property

        Public ReadOnly Property state() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(12),String)
            End Get
        End Property

        Public ReadOnly Property zip() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(13),String)
            End Get
        End Property

        Public ReadOnly Property country() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(14),String)
            End Get
        End Property

        Public ReadOnly Property phone() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(15),String)
            End Get
        End Property

        Public ReadOnly Property fax() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(16),String)
            End Get
        End Property

        Public ReadOnly Property last_update() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(17),String)
            End Get
        End Property

        Public ReadOnly Property transaction_id() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slots 18 and 19 carry the transaction data after the person fields; both are
                ' strings and are never parsed here.
                Return CType(Me.results(18),String)
            End Get
        End Property

        Public ReadOnly Property transaction_time() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(19),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Uses the same twenty slots and indexes as get_person_informationCompletedEventArgs, then
    ''' custom_fields at index 20. That puts custom_fields after the transaction pair rather than
    ''' beside the other person fields, so the array must have 21 elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class get_person_information_plusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is stored as is. Index 20 exists only if the caller packed 21 elements;
            ' otherwise only custom_fields fails, and the other properties still work.
            Me.results = results
        End Sub

        Public ReadOnly Property external_id() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property

        Public ReadOnly Property capwiz_id() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property

        Public ReadOnly Property email_address() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property

        Public ReadOnly Property honorific() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3),String)
            End Get
        End Property

        Public ReadOnly Property first_name() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(4),String)
            End Get
        End Property

        Public ReadOnly Property last_name() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(5),String)
            End Get
        End Property

        Public ReadOnly Property subscription_status() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(6),String)
            End Get
        End Property

        Public ReadOnly Property federal_district() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(7),String)
            End Get
        End Property

        Public ReadOnly Property state_district_upper() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Upper at 8 and lower at 9, matching get_person_informationCompletedEventArgs,
                ' not the field order of personPlusObject.
                Return CType(Me.results(8),String)
            End Get
        End Property

        Public ReadOnly Property state_district_lower() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(9),String)
            End Get
        End Property

        Public ReadOnly Property address() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(10),String)
            End Get
        End Property

        Public ReadOnly Property city() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(11),String)
            End Get
        End Property

        Public ReadOnly Property state() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(12),String)
            End Get
        End Property

        Public ReadOnly Property zip() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(13),String)
            End Get
        End Property

        Public ReadOnly Property country() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(14),String)
            End Get
        End Property

        Public ReadOnly Property phone() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(15),String)
            End Get
        End Property

        Public ReadOnly Property fax() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(16),String)
            End Get
        End Property

        Public ReadOnly Property last_update() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(17),String)
            End Get
        End Property

        Public ReadOnly Property transaction_id() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Transaction slots sit at 18 and 19 here too, so code shared with the non-plus
                ' class can read both at the same indexes.
                Return CType(Me.results(18),String)
            End Get
        End Property

        Public ReadOnly Property transaction_time() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(19),String)
            End Get
        End Property

        ''' <summary>
        ''' Returned without a cast, so no InvalidCastException can arise in this getter. The caller
        ''' receives whatever object is in slot 20, or Nothing, and must test its type.
        ''' </summary>
        Public ReadOnly Property custom_fields() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(20)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Mixes string and repObject slots. Slots 0 to 3 identify the person, 4 to 8 hold five
    ''' repObject values, and 9 and 10 hold transaction_id and transaction_time, giving eleven slots
    ''' in all.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class get_person_officialsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property external_id() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property

        Public ReadOnly Property capwiz_id() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property

        Public ReadOnly Property email_address() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property

        ''' <summary>
        ''' state is slot 3 here but slot 12 in the person-information results, because this layout
        ''' carries only four person fields before the officials.
        ''' </summary>
        Public ReadOnly Property state() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3),String)
            End Get
        End Property

        Public ReadOnly Property state_house_rep_1() As repObject
            Get
                Me.RaiseExceptionIfNecessary
                ' CType to repObject is a reference conversion. A Nothing slot comes back as
                ' Nothing, so callers must check it before reading its fields, and any other type
                ' throws InvalidCastException.
                Return CType(Me.results(4),repObject)
            End Get
        End Property

        Public ReadOnly Property state_senate_rep_1() As repObject
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(5),repObject)
            End Get
        End Property

        Public ReadOnly Property us_house_rep_1() As repObject
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(6),repObject)
            End Get
        End Property

        Public ReadOnly Property us_senator_1() As repObject
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(7),repObject)
            End Get
        End Property

        ''' <summary>
        ''' The two senator values are separate properties at slots 7 and 8, not an array, so code
        ''' that walks all officials must name all five properties explicitly.
        ''' </summary>
        Public ReadOnly Property us_senator_2() As repObject
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(8),repObject)
            End Get
        End Property

        Public ReadOnly Property transaction_id() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' transaction_id moves to slot 9 because five repObject slots precede it; contrast
                ' slot 18 in the person-information results.
                Return CType(Me.results(9),String)
            End Get
        End Property

        Public ReadOnly Property transaction_time() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(10),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Seven slots: three identifying strings at 0 to 2, two typed arrays at 3 and 4, then
    ''' transaction_id and transaction_time at 5 and 6.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class get_person_activityCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property external_id() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property

        Public ReadOnly Property capwiz_id() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property

        Public ReadOnly Property email_address() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property

        Public ReadOnly Property actions_taken() As actionObject()
            Get
                Me.RaiseExceptionIfNecessary
                ' Cast to actionObject(). An array whose runtime type is not actionObject() throws
                ' InvalidCastException, even an Object() holding only actionObject items. A
                ' Nothing slot returns Nothing, so check for Nothing as well as zero length.
                Return CType(Me.results(3),actionObject())
            End Get
        End Property

        Public ReadOnly Property messages_sent() As msgObject()
            Get
                Me.RaiseExceptionIfNecessary
                ' Same rule for msgObject(): the runtime array type must match, and Nothing passes
                ' through unchanged.
                Return CType(Me.results(4),msgObject())
            End Get
        End Property

        Public ReadOnly Property transaction_id() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(5),String)
            End Get
        End Property

        Public ReadOnly Property transaction_time() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(6),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Three string slots, Result, transaction_id and transaction_time, the same layout and indexes
    ''' as test_authCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class reset_sync_windowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Result is a string at slot 0; nothing here interprets its contents or turns a
                ' failure text into an exception.
                Return CType(Me.results(0),String)
            End Get
        End Property

        Public ReadOnly Property transaction_id() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property

        Public ReadOnly Property transaction_time() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Four slots: Result at 0, a personObject array at 1, transaction_id at 2 and transaction_time
    ''' at 3. The next four classes share this outer layout and differ only in what slot 1 holds and
    ''' how it is cast.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class get_latest_peopleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property

        Public ReadOnly Property people() As personObject()
            Get
                Me.RaiseExceptionIfNecessary
                ' The element type is personObject, so these records expose no custom_fields. A
                ' Nothing slot returns Nothing rather than an empty array.
                Return CType(Me.results(1),personObject())
            End Get
        End Property

        Public ReadOnly Property transaction_id() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property

        Public ReadOnly Property transaction_time() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same layout as get_latest_peopleCompletedEventArgs. Slot 1 is also cast to personObject(),
    ''' and personPlusObject does not derive from personObject, so that slot must hold a
    ''' personObject array for the cast to succeed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class get_latest_people_plusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property

        Public ReadOnly Property people() As personObject()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),personObject())
            End Get
        End Property

        Public ReadOnly Property transaction_id() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property

        Public ReadOnly Property transaction_time() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Slot 1 is cast to Object(), so its elements carry no compile-time type and each must be
    ''' tested and cast by the caller.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class get_officials_for_latest_peopleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property

        Public ReadOnly Property people_with_officials() As Object()
            Get
                Me.RaiseExceptionIfNecessary
                ' A cast to Object() accepts any reference-type array through array covariance;
                ' for example, a personObject() passes. A value that is not an array throws
                ' InvalidCastException.
                Return CType(Me.results(1),Object())
            End Get
        End Property

        Public ReadOnly Property transaction_id() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property

        Public ReadOnly Property transaction_time() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Slot 1 is returned as a plain Object without any cast, so even a non-array value reaches the
    ''' caller unchanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class get_latest_actionsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property

        Public ReadOnly Property actions() As Object
            Get
                Me.RaiseExceptionIfNecessary
                ' Because this getter has no cast, a wrongly typed slot surfaces only where the
                ' caller casts actions itself.
                Return Me.results(1)
            End Get
        End Property

        Public ReadOnly Property transaction_id() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property

        Public ReadOnly Property transaction_time() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Mirrors get_latest_actionsCompletedEventArgs: Result at 0, an uncast messages value at 1,
    ''' and the transaction pair at 2 and 3.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class get_latest_messagesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property

        Public ReadOnly Property messages() As Object
            Get
                Me.RaiseExceptionIfNecessary
                ' Same as actions: the raw slot is handed back, and its type must be checked by
                ' the caller.
                Return Me.results(1)
            End Get
        End Property

        Public ReadOnly Property transaction_id() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property

        Public ReadOnly Property transaction_time() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Every getter repeats the RaiseExceptionIfNecessary check, which only reads Error
                ' and Cancelled. Properties can therefore be read in any order and any number of
                ' times with the same outcome.
                Return CType(Me.results(3),String)
            End Get
        End Property
    End Class
End Namespace
