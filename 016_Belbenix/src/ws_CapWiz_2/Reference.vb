' Defines the XML data shapes exchanged with a SOAP web service. Each class is a plain holder of
' public read/write properties backed by private fields, with no logic, validation or conversion,
' so XmlSerializer maps every property to a child element of the same name within the service's
' XML namespace. The six get_* classes are marked as anonymous types: three carry a selector of
' authuser, authpass, client_id, id_type and id_value, and three ...Response classes carry a
' person record or officials plus transaction_id and transaction_time. rep_object fills each
' official slot, custom_fields hangs off person and one response, and every value, dates and
' districts included, stays a String for callers to interpret.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ws_CapWiz_2

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Partial Public Class person_plus_officials

        ''' <summary>
        ''' Backing store for external_id. Because the class is marked Serializable, runtime
        ''' formatters save these private fields by their own names, so renaming a field changes
        ''' that format even though the XML element name comes from the property.
        ''' </summary>
        Private external_idField As String

        Private capwiz_idField As String

        Private email_addressField As String

        ''' <summary>
        ''' The five official slots each hold a separate rep_object reference, or Nothing when the
        ''' matching element is absent from incoming XML. Nothing here fills in a default, so
        ''' callers must check each slot before reading its members.
        ''' </summary>
        Private state_house_rep_1Field As rep_object

        Private state_senate_rep_1Field As rep_object

        Private us_house_rep_1Field As rep_object

        ''' <summary>
        ''' The two senator slots are fixed properties rather than a collection, so a third official
        ''' of the same kind has no place in this shape. Adding one means a new property whose name
        ''' matches the element carried in the XML.
        ''' </summary>
        Private us_senator_1Field As rep_object

        Private us_senator_2Field As rep_object

        ''' <summary>
        ''' The accessors only read and write the field, so any value is accepted, Nothing and empty
        ''' strings included. XmlSerializer needs both Get and Set to be public to read the property
        ''' from XML and write it back.
        ''' </summary>
        Public Property external_id() As String
            Get
                Return Me.external_idField
            End Get
            Set
                ' XmlSerializer calls this setter while reading XML and assigns the element text.
                ' An element that is present but empty arrives as an empty string, while a missing
                ' element leaves the field at Nothing.
                Me.external_idField = value
            End Set
        End Property

        ''' <summary>
        ''' A second identifier kept alongside external_id as an independent string. The class does
        ''' not keep the two consistent with each other or with email_address.
        ''' </summary>
        Public Property capwiz_id() As String
            Get
                Return Me.capwiz_idField
            End Get
            Set
                Me.capwiz_idField = value
            End Set
        End Property

        ''' <summary>
        ''' email_address is not checked for format here, so an invalid address is stored and
        ''' written back exactly as given.
        ''' </summary>
        Public Property email_address() As String
            Get
                Return Me.email_addressField
            End Get
            Set
                Me.email_addressField = value
            End Set
        End Property

        ''' <summary>
        ''' The setter stores the reference itself, not a copy. A rep_object assigned here and to
        ''' another holder is shared, so later edits through either holder are seen by both.
        ''' </summary>
        Public Property state_house_rep_1() As rep_object
            Get
                Return Me.state_house_rep_1Field
            End Get
            Set
                Me.state_house_rep_1Field = value
            End Set
        End Property

        Public Property state_senate_rep_1() As rep_object
            Get
                Return Me.state_senate_rep_1Field
            End Get
            Set
                Me.state_senate_rep_1Field = value
            End Set
        End Property

        Public Property us_house_rep_1() As rep_object
            Get
                Return Me.us_house_rep_1Field
            End Get
            Set
                Me.us_house_rep_1Field = value
            End Set
        End Property

        ''' <summary>
        ''' us_senator_1 and us_senator_2 are separate properties, so code that handles both must
        ''' read each by name. The class gives no meaning to which one comes first.
        ''' </summary>
        Public Property us_senator_1() As rep_object
            Get
                Return Me.us_senator_1Field
            End Get
            Set
                Me.us_senator_1Field = value
            End Set
        End Property

        ''' <summary>
        ''' If this is Nothing when the object is serialized, XmlSerializer writes no element for
        ''' it, because no nullable marking is present. A receiver then sees the slot as absent
        ''' rather than empty.
        ''' </summary>
        Public Property us_senator_2() As rep_object
            Get
                Return Me.us_senator_2Field
            End Get
            Set
                Me.us_senator_2Field = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Partial Public Class rep_object

        ''' <summary>
        ''' All nine members of an official's record are strings, so the class keeps whatever text
        ''' arrives. It does not check, for example, that district is numeric or that url is well
        ''' formed.
        ''' </summary>
        Private titleField As String

        Private first_nameField As String

        Private last_nameField As String

        ''' <summary>
        ''' party is free text. Comparisons against it in calling code depend on the exact spelling
        ''' and case the service returns, since nothing here normalises it.
        ''' </summary>
        Private partyField As String

        Private officeField As String

        Private districtField As String

        Private urlField As String

        ''' <summary>
        ''' full_description is stored on its own. It is not built from title, first_name,
        ''' last_name, party, office or district, so the two can disagree if one is edited.
        ''' </summary>
        Private full_descriptionField As String

        ''' <summary>
        ''' seat_id, like the other members, is a plain string. Two rep_object instances with the
        ''' same seat_id are not merged or compared by this class.
        ''' </summary>
        Private seat_idField As String

        ''' <summary>
        ''' Property names double as XML element names because no XmlElement attribute renames them.
        ''' Renaming title in code would make the serializer stop reading the element the XML
        ''' carries.
        ''' </summary>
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

        ''' <summary>
        ''' district is a String even when it holds digits. Text such as 07 survives with its
        ''' leading zero, which would be lost if the type were changed to an integer.
        ''' </summary>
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Partial Public Class person

        ''' <summary>
        ''' person holds the same first eighteen members as get_person_informationResponse, without
        ''' transaction_id and transaction_time, and adds custom_fields. The types are separate, so
        ''' copying between them has to be done member by member.
        ''' </summary>
        Private external_idField As String

        Private capwiz_idField As String

        Private email_addressField As String

        Private honorificField As String

        Private first_nameField As String

        Private last_nameField As String

        ''' <summary>
        ''' subscription_status is text, not a flag or enum. Any value the service sends is kept
        ''' unchanged, and unknown values cause no error here.
        ''' </summary>
        Private subscription_statusField As String

        ''' <summary>
        ''' The three district fields are independent strings. Nothing ties federal_district to
        ''' state_district_lower, state_district_upper or state.
        ''' </summary>
        Private federal_districtField As String

        Private state_district_lowerField As String

        Private state_district_upperField As String

        Private addressField As String

        Private cityField As String

        Private stateField As String

        ''' <summary>
        ''' zip is a string, so values with leading zeros or a hyphenated suffix round-trip
        ''' unchanged; a numeric type would drop them.
        ''' </summary>
        Private zipField As String

        Private countryField As String

        Private phoneField As String

        Private faxField As String

        ''' <summary>
        ''' last_update stays raw text. Callers that parse it choose the format themselves, and a
        ''' failed parse cannot surface from this class.
        ''' </summary>
        Private last_updateField As String

        ''' <summary>
        ''' Holds a nested custom_fields object, serialized as a child element that contains its own
        ''' fld_ elements. It stays Nothing when that element is absent, so reading any fld_ value
        ''' requires checking this first.
        ''' </summary>
        Private custom_fieldsField As custom_fields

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

        ''' <summary>
        ''' address is a single string. Street lines are not split into separate members here.
        ''' </summary>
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

        ''' <summary>
        ''' state has the same element name as the state member of get_person_officialsResponse, but
        ''' the two are unrelated instances and nothing copies one to the other.
        ''' </summary>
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

        Public Property last_update() As String
            Get
                Return Me.last_updateField
            End Get
            Set
                Me.last_updateField = value
            End Set
        End Property

        ''' <summary>
        ''' The property and its type share the name custom_fields. In type positions such as this
        ''' As clause VB resolves the name to the class; in expressions inside this class it means
        ''' the property.
        ''' </summary>
        Public Property custom_fields() As custom_fields
            Get
                Return Me.custom_fieldsField
            End Get
            Set
                Me.custom_fieldsField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Partial Public Class custom_fields

        ''' <summary>
        ''' Each fld_ member is its own string slot matched to an element of the same name.
        ''' XmlSerializer skips, by default, any incoming element with no matching property here,
        ''' and a property with no matching element stays Nothing.
        ''' </summary>
        Private fld_ageField As String

        Private fld_bandField As String

        Private fld_car_typeField As String

        Private fld_childrenField As String

        ''' <summary>
        ''' The numbered members follow text order, not numeric order: fld_client_field1, 100, 111,
        ''' 1234, 2, 3, 30, 4, then fld_client_field_5, because the underscore sorts after digits. A
        ''' new member placed by its number would break that pattern.
        ''' </summary>
        Private fld_client_field1Field As String

        Private fld_client_field100Field As String

        Private fld_client_field111Field As String

        Private fld_client_field1234Field As String

        Private fld_client_field2Field As String

        Private fld_client_field3Field As String

        Private fld_client_field30Field As String

        Private fld_client_field4Field As String

        ''' <summary>
        ''' Unlike its neighbours, this name has an underscore before the digit. The serializer
        ''' matches names exactly, so fld_client_field5 would not fill this member.
        ''' </summary>
        Private fld_client_field_5Field As String

        Private fld_client_hidden1Field As String

        ''' <summary>
        ''' fld_date and fld_signup_date are text like every other member here. No date conversion,
        ''' time zone or culture is applied when reading or writing them.
        ''' </summary>
        Private fld_dateField As String

        Private fld_employedField As String

        Private fld_lastField As String

        Private fld_maillistField As String

        ''' <summary>
        ''' The name reads fld_martial. Because it must equal the element name, renaming it in code
        ''' alone would stop this value from binding.
        ''' </summary>
        Private fld_martialField As String

        Private fld_memberField As String

        Private fld_member_caField As String

        Private fld_organizationField As String

        Private fld_question1Field As String

        Private fld_readField As String

        Private fld_replyField As String

        Private fld_signup_dateField As String

        Private fld_sportsField As String

        ''' <summary>
        ''' fld_static1, fld_static2 and fld_static3 are ordinary read/write members; nothing here
        ''' makes them constant or read-only.
        ''' </summary>
        Private fld_static1Field As String

        Private fld_static2Field As String

        Private fld_static3Field As String

        Private fld_titleField As String

        Private fld_vegetablesField As String

        ''' <summary>
        ''' fld_age is a string, so an empty element gives an empty string rather than zero, and a
        ''' non-numeric value is kept instead of raising an error.
        ''' </summary>
        Public Property fld_age() As String
            Get
                Return Me.fld_ageField
            End Get
            Set
                Me.fld_ageField = value
            End Set
        End Property

        Public Property fld_band() As String
            Get
                Return Me.fld_bandField
            End Get
            Set
                Me.fld_bandField = value
            End Set
        End Property

        Public Property fld_car_type() As String
            Get
                Return Me.fld_car_typeField
            End Get
            Set
                Me.fld_car_typeField = value
            End Set
        End Property

        Public Property fld_children() As String
            Get
                Return Me.fld_childrenField
            End Get
            Set
                Me.fld_childrenField = value
            End Set
        End Property

        Public Property fld_client_field1() As String
            Get
                Return Me.fld_client_field1Field
            End Get
            Set
                Me.fld_client_field1Field = value
            End Set
        End Property

        Public Property fld_client_field100() As String
            Get
                Return Me.fld_client_field100Field
            End Get
            Set
                Me.fld_client_field100Field = value
            End Set
        End Property

        Public Property fld_client_field111() As String
            Get
                Return Me.fld_client_field111Field
            End Get
            Set
                Me.fld_client_field111Field = value
            End Set
        End Property

        Public Property fld_client_field1234() As String
            Get
                Return Me.fld_client_field1234Field
            End Get
            Set
                Me.fld_client_field1234Field = value
            End Set
        End Property

        Public Property fld_client_field2() As String
            Get
                Return Me.fld_client_field2Field
            End Get
            Set
                Me.fld_client_field2Field = value
            End Set
        End Property

        Public Property fld_client_field3() As String
            Get
                Return Me.fld_client_field3Field
            End Get
            Set
                Me.fld_client_field3Field = value
            End Set
        End Property

        Public Property fld_client_field30() As String
            Get
                Return Me.fld_client_field30Field
            End Get
            Set
                Me.fld_client_field30Field = value
            End Set
        End Property

        Public Property fld_client_field4() As String
            Get
                Return Me.fld_client_field4Field
            End Get
            Set
                Me.fld_client_field4Field = value
            End Set
        End Property

        Public Property fld_client_field_5() As String
            Get
                Return Me.fld_client_field_5Field
            End Get
            Set
                Me.fld_client_field_5Field = value
            End Set
        End Property

        ''' <summary>
        ''' Despite its name, fld_client_hidden1 is public and serialized like every other member;
        ''' nothing here hides or omits it.
        ''' </summary>
        Public Property fld_client_hidden1() As String
            Get
                Return Me.fld_client_hidden1Field
            End Get
            Set
                Me.fld_client_hidden1Field = value
            End Set
        End Property

        Public Property fld_date() As String
            Get
                Return Me.fld_dateField
            End Get
            Set
                Me.fld_dateField = value
            End Set
        End Property

        Public Property fld_employed() As String
            Get
                Return Me.fld_employedField
            End Get
            Set
                Me.fld_employedField = value
            End Set
        End Property

        Public Property fld_last() As String
            Get
                Return Me.fld_lastField
            End Get
            Set
                Me.fld_lastField = value
            End Set
        End Property

        ''' <summary>
        ''' fld_maillist stays text, not Boolean. Callers that treat it as a flag must compare
        ''' against the exact string the service uses.
        ''' </summary>
        Public Property fld_maillist() As String
            Get
                Return Me.fld_maillistField
            End Get
            Set
                Me.fld_maillistField = value
            End Set
        End Property

        Public Property fld_martial() As String
            Get
                Return Me.fld_martialField
            End Get
            Set
                Me.fld_martialField = value
            End Set
        End Property

        Public Property fld_member() As String
            Get
                Return Me.fld_memberField
            End Get
            Set
                Me.fld_memberField = value
            End Set
        End Property

        Public Property fld_member_ca() As String
            Get
                Return Me.fld_member_caField
            End Get
            Set
                Me.fld_member_caField = value
            End Set
        End Property

        Public Property fld_organization() As String
            Get
                Return Me.fld_organizationField
            End Get
            Set
                Me.fld_organizationField = value
            End Set
        End Property

        Public Property fld_question1() As String
            Get
                Return Me.fld_question1Field
            End Get
            Set
                Me.fld_question1Field = value
            End Set
        End Property

        Public Property fld_read() As String
            Get
                Return Me.fld_readField
            End Get
            Set
                Me.fld_readField = value
            End Set
        End Property

        Public Property fld_reply() As String
            Get
                Return Me.fld_replyField
            End Get
            Set
                Me.fld_replyField = value
            End Set
        End Property

        Public Property fld_signup_date() As String
            Get
                Return Me.fld_signup_dateField
            End Get
            Set
                Me.fld_signup_dateField = value
            End Set
        End Property

        Public Property fld_sports() As String
            Get
                Return Me.fld_sportsField
            End Get
            Set
                Me.fld_sportsField = value
            End Set
        End Property

        Public Property fld_static1() As String
            Get
                Return Me.fld_static1Field
            End Get
            Set
                Me.fld_static1Field = value
            End Set
        End Property

        Public Property fld_static2() As String
            Get
                Return Me.fld_static2Field
            End Get
            Set
                Me.fld_static2Field = value
            End Set
        End Property

        Public Property fld_static3() As String
            Get
                Return Me.fld_static3Field
            End Get
            Set
                Me.fld_static3Field = value
            End Set
        End Property

        Public Property fld_title() As String
            Get
                Return Me.fld_titleField
            End Get
            Set
                Me.fld_titleField = value
            End Set
        End Property

        ''' <summary>
        ''' Last of the fld_ members. Each one pairs a private field with a pass-through property,
        ''' so a new custom field needs both, with the property name equal to the element name.
        ''' </summary>
        Public Property fld_vegetables() As String
            Get
                Return Me.fld_vegetablesField
            End Get
            Set
                Me.fld_vegetablesField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Partial Public Class message

        ''' <summary>
        ''' message begins with the same three identifier strings as person (external_id, capwiz_id,
        ''' email_address), then adds its own members. The types share no base class, so code that
        ''' handles both must address each one separately.
        ''' </summary>
        Private external_idField As String

        Private capwiz_idField As String

        Private email_addressField As String

        ''' <summary>
        ''' date_sent is raw text. The class neither parses it nor orders messages by it.
        ''' </summary>
        Private date_sentField As String

        Private event_idField As String

        Private subjectField As String

        ''' <summary>
        ''' delivery_status is free text, so new status values from the service deserialize without
        ''' error. Only calling code decides what each value means.
        ''' </summary>
        Private delivery_statusField As String

        ''' <summary>
        ''' message_id and event_id are separate strings, and nothing here checks that either one is
        ''' present or unique.
        ''' </summary>
        Private message_idField As String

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

        Public Property date_sent() As String
            Get
                Return Me.date_sentField
            End Get
            Set
                Me.date_sentField = value
            End Set
        End Property

        Public Property event_id() As String
            Get
                Return Me.event_idField
            End Get
            Set
                Me.event_idField = value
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

        Public Property delivery_status() As String
            Get
                Return Me.delivery_statusField
            End Get
            Set
                Me.delivery_statusField = value
            End Set
        End Property

        ''' <summary>
        ''' Like every member, message_id may be Nothing after deserialization if its element was
        ''' absent, so lookups keyed on it must guard against that.
        ''' </summary>
        Public Property message_id() As String
            Get
                Return Me.message_idField
            End Get
            Set
                Me.message_idField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Partial Public Class action

        ''' <summary>
        ''' action repeats the identifier trio and the subject, delivery_status and message_id
        ''' members of message. It adds action_date, recipient_full, alert, the two delivery method
        ''' strings and alert_id, and shares no values with message instances.
        ''' </summary>
        Private external_idField As String

        Private capwiz_idField As String

        Private email_addressField As String

        Private action_dateField As String

        ''' <summary>
        ''' recipient_full is one string. It is not linked to a rep_object, so no official's
        ''' separate fields can be read from it here.
        ''' </summary>
        Private recipient_fullField As String

        ''' <summary>
        ''' alert and alert_id are stored separately. The class does not derive one from the other,
        ''' so setting one leaves the other unchanged.
        ''' </summary>
        Private alertField As String

        Private subjectField As String

        ''' <summary>
        ''' intended_delivery_method and actual_delivery_method are two independent strings. A
        ''' mismatch between them is simply carried; nothing here compares them.
        ''' </summary>
        Private intended_delivery_methodField As String

        Private actual_delivery_methodField As String

        Private delivery_statusField As String

        Private alert_idField As String

        Private message_idField As String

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
        ''' action_date is text, like date_sent in message. Any date handling, including comparing
        ''' the two, happens outside these classes.
        ''' </summary>
        Public Property action_date() As String
            Get
                Return Me.action_dateField
            End Get
            Set
                Me.action_dateField = value
            End Set
        End Property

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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Partial Public Class get_person_information

        ''' <summary>
        ''' authuser, authpass and client_id sit in the same object as the lookup values, so they
        ''' are serialized into the same XML element as id_type and id_value each time an instance
        ''' is written.
        ''' </summary>
        Private authuserField As String

        ''' <summary>
        ''' authpass is stored and serialized with no transformation here; whatever string is set is
        ''' what the serializer writes.
        ''' </summary>
        Private authpassField As String

        Private client_idField As String

        ''' <summary>
        ''' id_type and id_value are two free strings. Nothing here checks that id_value fits the
        ''' kind named by id_type, so a mismatched pair is caught, if at all, only by the receiver.
        ''' </summary>
        Private id_typeField As String

        Private id_valueField As String

        ''' <summary>
        ''' AnonymousType marks this class as the inline type of an element rather than a named
        ''' schema type, so no other schema type can refer to it by name.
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
    Partial Public Class get_person_informationResponse

        ''' <summary>
        ''' The first eighteen members match person exactly in name and order, followed by
        ''' transaction_id and transaction_time. custom_fields is the one person member absent here.
        ''' </summary>
        Private external_idField As String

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

        Private last_updateField As String

        ''' <summary>
        ''' transaction_id and transaction_time live in the same object as the record, so
        ''' XmlSerializer fills them in the same pass that reads the person fields.
        ''' </summary>
        Private transaction_idField As String

        ''' <summary>
        ''' transaction_time is raw text, not a DateTime, so its format is whatever the service
        ''' writes.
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

        Public Property last_update() As String
            Get
                Return Me.last_updateField
            End Get
            Set
                Me.last_updateField = value
            End Set
        End Property

        ''' <summary>
        ''' Like the other members, this may be Nothing if its element was absent. Code that logs or
        ''' correlates by transaction_id must allow for that.
        ''' </summary>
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
    Partial Public Class get_person_information_plus

        ''' <summary>
        ''' Member for member identical to get_person_information. The two are separate classes, so
        ''' an instance of one cannot be passed where the other is expected, and values must be
        ''' copied across.
        ''' </summary>
        Private authuserField As String

        Private authpassField As String

        Private client_idField As String

        Private id_typeField As String

        Private id_valueField As String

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
    Partial Public Class get_person_information_plusResponse

        ''' <summary>
        ''' Holds the same twenty members as get_person_informationResponse followed by
        ''' custom_fields, which is the only difference between the two response shapes.
        ''' </summary>
        Private external_idField As String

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

        Private last_updateField As String

        Private transaction_idField As String

        Private transaction_timeField As String

        ''' <summary>
        ''' Nothing when the incoming element has no custom_fields child. Otherwise each fld_ member
        ''' is filled from its matching element, and any missing one stays Nothing.
        ''' </summary>
        Private custom_fieldsField As custom_fields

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

        Public Property last_update() As String
            Get
                Return Me.last_updateField
            End Get
            Set
                Me.last_updateField = value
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
        ''' Returns the stored reference directly, so changes made through the returned
        ''' custom_fields object also change this instance's data.
        ''' </summary>
        Public Property custom_fields() As custom_fields
            Get
                Return Me.custom_fieldsField
            End Get
            Set
                Me.custom_fieldsField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Partial Public Class get_person_officials

        ''' <summary>
        ''' Carries the same five strings as the other two get_person_ selector classes; the three
        ''' shapes differ only in class name.
        ''' </summary>
        Private authuserField As String

        Private authpassField As String

        Private client_idField As String

        Private id_typeField As String

        Private id_valueField As String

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
    Partial Public Class get_person_officialsResponse

        ''' <summary>
        ''' Holds the person_plus_officials members plus state, transaction_id and transaction_time.
        ''' state is the one plain string placed between the identifiers and the official slots.
        ''' </summary>
        Private external_idField As String

        Private capwiz_idField As String

        Private email_addressField As String

        ''' <summary>
        ''' state is a single string alongside the officials. Nothing here checks it against the
        ''' district members of any rep_object.
        ''' </summary>
        Private stateField As String

        ''' <summary>
        ''' Each of the five slots is an independent rep_object reference, and an absent slot
        ''' arrives as Nothing. Because they are separate properties, callers that go through all
        ''' officials must list all five by hand.
        ''' </summary>
        Private state_house_rep_1Field As rep_object

        Private state_senate_rep_1Field As rep_object

        Private us_house_rep_1Field As rep_object

        Private us_senator_1Field As rep_object

        Private us_senator_2Field As rep_object

        Private transaction_idField As String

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

        Public Property state() As String
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property

        Public Property state_house_rep_1() As rep_object
            Get
                Return Me.state_house_rep_1Field
            End Get
            Set
                Me.state_house_rep_1Field = value
            End Set
        End Property

        Public Property state_senate_rep_1() As rep_object
            Get
                Return Me.state_senate_rep_1Field
            End Get
            Set
                Me.state_senate_rep_1Field = value
            End Set
        End Property

        Public Property us_house_rep_1() As rep_object
            Get
                Return Me.us_house_rep_1Field
            End Get
            Set
                Me.us_house_rep_1Field = value
            End Set
        End Property

        Public Property us_senator_1() As rep_object
            Get
                Return Me.us_senator_1Field
            End Get
            Set
                Me.us_senator_1Field = value
            End Set
        End Property

        ''' <summary>
        ''' The setter keeps the caller's reference. Assigning one rep_object to both senator slots
        ''' makes them the same object, so editing one edits the other.
        ''' </summary>
        Public Property us_senator_2() As rep_object
            Get
                Return Me.us_senator_2Field
            End Get
            Set
                Me.us_senator_2Field = value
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

        ''' <summary>
        ''' Last member of this shape. A property appended after it adds a new element to serialized
        ''' output, and on reading it stays Nothing unless the incoming XML carries that element.
        ''' </summary>
        Public Property transaction_time() As String
            Get
                Return Me.transaction_timeField
            End Get
            Set
                Me.transaction_timeField = value
            End Set
        End Property
    End Class

End Namespace
