' Defines the data shapes exchanged with a SOAP web service. XmlSerializer turns each class's
' public read/write properties into child elements, and back, in the XML namespace named on the
' class. Each property only reads or writes one private backing field, so the classes hold no
' logic and enforce no rules: callers see whatever the XML carried, or Nothing where an element
' was missing. person nests a custom_fields object, and person_plus_officials nests up to five
' rep_object values, so the serializer builds or reads each graph in one pass. message and action
' stand alone but repeat the three identifying properties that open person.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ws_CapWiz_3
    
    ''' <summary>
    ''' Holds one official's identity and office as text. XmlSerializer needs a public parameterless
    ''' constructor, which the implicit default one supplies, and it maps each public read/write
    ''' property to a child element of the same name. Serializable lets field-based formatters
    ''' persist the private backing fields directly. DebuggerStepThrough makes the debugger step
    ''' over these trivial accessors. The XmlType namespace must match the service's schema, or the
    ''' elements will not bind.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Public Class official
        
        ''' <summary>
        ''' Backing store for title. It stays Nothing until it is set or a title element is read.
        ''' XmlSerializer leaves a Nothing value out of the written XML rather than sending an empty
        ''' element, while an empty string is written as an empty element.
        ''' </summary>
        Private titleField As String
        
        Private first_nameField As String
        
        Private last_nameField As String
        
        Private full_nameField As String
        
        ''' <summary>
        ''' Kept as text like every value in this file, so an identifier such as "007" keeps its
        ''' leading zeros, whereas converting it to a number would turn it into 7.
        ''' </summary>
        Private seat_idField As String
        
        Private officeField As String
        
        Private partyField As String
        
        ''' <summary>
        ''' Stored exactly as given; no check that it is a well-formed address is made anywhere in
        ''' this class.
        ''' </summary>
        Private urlField As String
        
        ''' <summary>
        ''' The setter stores the reference it receives and the getter returns that same reference,
        ''' so reading back after a set yields exactly the assigned string, including an empty one.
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
        
        ''' <summary>
        ''' Independent of first_name and last_name: nothing here composes full_name from them or
        ''' checks it against them, so the three can disagree if set separately.
        ''' </summary>
        Public Property full_name() As String
            Get
                Return Me.full_nameField
            End Get
            Set
                Me.full_nameField = value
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
        
        Public Property office() As String
            Get
                Return Me.officeField
            End Get
            Set
                Me.officeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Free text with no list of allowed values, so comparisons against it see whatever
        ''' spelling and case the service sent.
        ''' </summary>
        Public Property party() As String
            Get
                Return Me.partyField
            End Get
            Set
                Me.partyField = value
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
    End Class
    
    ''' <summary>
    ''' Pairs a person's identifiers with five officials, each held as a rep_object reference, so
    ''' each is written or read as a nested element with its own children. Any of the five can be
    ''' Nothing when the XML omits it. Code reading, say, us_senator_2.last_name must test
    ''' us_senator_2 for Nothing first, or it throws NullReferenceException.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Public Class person_plus_officials
        
        ''' <summary>
        ''' Held alongside capwiz_id and email_address; nothing here requires any of the three to be
        ''' set, so a record may carry one, several or none of them.
        ''' </summary>
        Private external_idField As String
        
        Private capwiz_idField As String
        
        Private email_addressField As String
        
        ''' <summary>
        ''' An object-typed field: assigning the same rep_object to two of these slots shares one
        ''' instance, so an edit made through one property shows through the other.
        ''' </summary>
        Private state_house_rep_1Field As rep_object
        
        Private state_senate_rep_1Field As rep_object
        
        Private us_house_rep_1Field As rep_object
        
        Private us_senator_1Field As rep_object
        
        Private us_senator_2Field As rep_object
        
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
        ''' Returns the stored instance, not a copy, so callers can edit the nested rep_object in
        ''' place before the whole object is serialized.
        ''' </summary>
        Public Property state_house_rep_1() As rep_object
            Get
                Return Me.state_house_rep_1Field
            End Get
            Set
                Me.state_house_rep_1Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' Holds a single state senate official. This type has no property that could carry a
        ''' second state senate or state house official.
        ''' </summary>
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
        ''' The two senator slots are separate named properties rather than an array, so the XML
        ''' carries two distinct element names. Declaration order here sets the order in which they
        ''' are written.
        ''' </summary>
        Public Property us_senator_1() As rep_object
            Get
                Return Me.us_senator_1Field
            End Get
            Set
                Me.us_senator_1Field = value
            End Set
        End Property
        
        Public Property us_senator_2() As rep_object
            Get
                Return Me.us_senator_2Field
            End Get
            Set
                Me.us_senator_2Field = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Fuller than official: it adds district and full_description and has no full_name. The two
    ''' classes are therefore not interchangeable, and copying one into the other means dropping or
    ''' filling those properties by hand.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Public Class rep_object
        
        Private titleField As String
        
        Private first_nameField As String
        
        Private last_nameField As String
        
        Private partyField As String
        
        Private officeField As String
        
        ''' <summary>
        ''' Text rather than a number, so no parsing happens when it is read, and a non-numeric
        ''' value does not throw.
        ''' </summary>
        Private districtField As String
        
        Private urlField As String
        
        ''' <summary>
        ''' Not derived from title, first_name, last_name, party or district; it holds only what was
        ''' last assigned or read from XML.
        ''' </summary>
        Private full_descriptionField As String
        
        ''' <summary>
        ''' Shares its name with official.seat_id, but nothing relates the two classes' values; any
        ''' matching is done by callers comparing strings.
        ''' </summary>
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
    ''' The full contact record. It holds identifiers, name, three district values, postal and phone
    ''' details, an update stamp, and a nested custom_fields object. Every scalar is a String, so no
    ''' value is validated or converted during serialization. Renaming any property changes the
    ''' element name it binds to, because no XmlElement attribute overrides the names.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Public Class person
        
        Private external_idField As String
        
        Private capwiz_idField As String
        
        Private email_addressField As String
        
        ''' <summary>
        ''' Free text placed before first_name; nothing combines the two into a display name.
        ''' </summary>
        Private honorificField As String
        
        Private first_nameField As String
        
        Private last_nameField As String
        
        Private subscription_statusField As String
        
        ''' <summary>
        ''' One of three district values stored as text. Nothing ties them to state or to the
        ''' rep_object entries of person_plus_officials, so they can disagree.
        ''' </summary>
        Private federal_districtField As String
        
        Private state_district_lowerField As String
        
        Private state_district_upperField As String
        
        Private addressField As String
        
        Private cityField As String
        
        Private stateField As String
        
        ''' <summary>
        ''' Text keeps leading zeros: a code such as "02134" stays five characters, whereas an
        ''' Integer would hold 2134.
        ''' </summary>
        Private zipField As String
        
        Private countryField As String
        
        ''' <summary>
        ''' Digits, spaces and punctuation are kept as sent; no normalising happens here.
        ''' </summary>
        Private phoneField As String
        
        Private faxField As String
        
        ''' <summary>
        ''' A timestamp held as a plain String, so XmlSerializer does no date conversion and the
        ''' text keeps the format the service used. A malformed value fails only when a caller tries
        ''' to parse it.
        ''' </summary>
        Private last_updateField As String
        
        ''' <summary>
        ''' Nested object that stays Nothing unless assigned or present in the XML; reading
        ''' person.custom_fields.fld_age without checking throws when it is Nothing.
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
        
        ''' <summary>
        ''' Free text with no enumeration enforced, so an unexpected status passes through
        ''' unchanged.
        ''' </summary>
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
        ''' Setting this to Nothing makes XmlSerializer omit the whole custom_fields element;
        ''' setting a new empty instance writes an empty element instead.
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
    
    ''' <summary>
    ''' A fixed set of named extra fields, one String property per element. By default XmlSerializer
    ''' skips incoming elements that have no matching property. A field the service adds is
    ''' therefore dropped until a property with exactly its name is added here. Element names must
    ''' match property names letter for letter.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Public Class custom_fields
        
        ''' <summary>
        ''' Like every field in this class, it stays Nothing until a matching element is read or the
        ''' property is set.
        ''' </summary>
        Private fld_ageField As String
        
        Private fld_bandField As String
        
        Private fld_car_typeField As String
        
        Private fld_childrenField As String
        
        Private fld_client_field1Field As String
        
        ''' <summary>
        ''' The numbered suffixes are not a sequence: 1, 2, 3, 4, 30, 100, 111 and 1234 appear with
        ''' gaps. Code cannot reach them by looping over a range and must name each property.
        ''' </summary>
        Private fld_client_field100Field As String
        
        Private fld_client_field111Field As String
        
        Private fld_client_field1234Field As String
        
        Private fld_client_field2Field As String
        
        Private fld_client_field3Field As String
        
        Private fld_client_field30Field As String
        
        Private fld_client_field4Field As String
        
        ''' <summary>
        ''' Carries an underscore before 5 that its numbered neighbours lack, and the element name
        ''' follows this spelling exactly.
        ''' </summary>
        Private fld_client_field_5Field As String
        
        ''' <summary>
        ''' Serialized like any other property here; nothing in this class hides or skips it.
        ''' </summary>
        Private fld_client_hidden1Field As String
        
        ''' <summary>
        ''' A date kept as text in whatever format arrives; no conversion is made on read or write.
        ''' </summary>
        Private fld_dateField As String
        
        Private fld_employedField As String
        
        Private fld_lastField As String
        
        Private fld_maillistField As String
        
        ''' <summary>
        ''' Used as it stands; changing even one letter of the property name changes the element it
        ''' binds to, and incoming values would then be dropped.
        ''' </summary>
        Private fld_martialField As String
        
        Private fld_memberField As String
        
        Private fld_member_caField As String
        
        Private fld_organizationField As String
        
        Private fld_question1Field As String
        
        Private fld_readField As String
        
        Private fld_replyField As String
        
        ''' <summary>
        ''' Another date held as text, independent of fld_date; nothing orders or compares the two.
        ''' </summary>
        Private fld_signup_dateField As String
        
        Private fld_sportsField As String
        
        Private fld_static1Field As String
        
        Private fld_static2Field As String
        
        Private fld_static3Field As String
        
        Private fld_titleField As String
        
        Private fld_vegetablesField As String
        
        ''' <summary>
        ''' Age as text, so "42" and "forty-two" are both accepted. A numeric comparison needs an
        ''' explicit conversion such as Integer.TryParse, which returns False for the second.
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
        
        ''' <summary>
        ''' Not related to fld_client_field1 beyond its name; each property has its own backing
        ''' field and element.
        ''' </summary>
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
        
        ''' <summary>
        ''' The property name, underscore included, is the element name used in both directions.
        ''' </summary>
        Public Property fld_client_field_5() As String
            Get
                Return Me.fld_client_field_5Field
            End Get
            Set
                Me.fld_client_field_5Field = value
            End Set
        End Property
        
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
        ''' Free text; any yes/no meaning is up to callers, since no Boolean conversion happens
        ''' here.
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
        
        Public Property fld_vegetables() As String
            Get
                Return Me.fld_vegetablesField
            End Get
            Set
                Me.fld_vegetablesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Describes one sent message with identifiers, send date, event, subject and delivery status,
    ''' all as text. None of these values are checked or linked to a person object.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Public Class message
        
        Private external_idField As String
        
        Private capwiz_idField As String
        
        Private email_addressField As String
        
        ''' <summary>
        ''' Kept as text, so sorting messages by this value sorts by characters, not by time, unless
        ''' callers parse it first.
        ''' </summary>
        Private date_sentField As String
        
        ''' <summary>
        ''' Identifier kept as text, so values with letters or leading zeros survive a round trip
        ''' unchanged.
        ''' </summary>
        Private event_idField As String
        
        Private subjectField As String
        
        ''' <summary>
        ''' Free text; nothing here limits it to a known set of statuses.
        ''' </summary>
        Private delivery_statusField As String
        
        ''' <summary>
        ''' Shares its name with action.message_id, but nothing connects the two; matching an action
        ''' to its message is left to callers comparing the strings.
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
    ''' Records one action with both an intended and an actual delivery method. They are held
    ''' separately, so a difference between them survives the round trip. Both are free text, and
    ''' nothing compares them.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Public Class action
        
        Private external_idField As String
        
        Private capwiz_idField As String
        
        Private email_addressField As String
        
        ''' <summary>
        ''' Date kept as text, with the same format caveats as message.date_sent.
        ''' </summary>
        Private action_dateField As String
        
        ''' <summary>
        ''' A single text value, not a rep_object, so any title, name or district it holds cannot be
        ''' read separately without parsing.
        ''' </summary>
        Private recipient_fullField As String
        
        ''' <summary>
        ''' Stored separately from alert_id; nothing keeps the two consistent when one is changed.
        ''' </summary>
        Private alertField As String
        
        Private subjectField As String
        
        ''' <summary>
        ''' Intended and actual methods are independent strings; equality between them is never
        ''' checked here.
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
        
        ''' <summary>
        ''' Identifier kept as text, so values with leading zeros or letters round-trip unchanged.
        ''' </summary>
        Public Property alert_id() As String
            Get
                Return Me.alert_idField
            End Get
            Set
                Me.alert_idField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Last property, so its element is written after delivery_status and alert_id in
        ''' declaration order.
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
    
End Namespace
