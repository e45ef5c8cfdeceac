' Holds the XML-serializable data classes for a web service: request-shaped classes carrying
' authuser, authpass, client_id and lookup keys, response-shaped classes adding transaction_id and
' transaction_time, and shared records such as person, rep_object, custom_fields, message and
' action. Apart from the empty test class, each class is private backing fields behind plain
' get/set properties, with no logic, validation or state shared between instances. XmlSerializer
' maps each public property to a child element of the same name, so nested rep_object and
' custom_fields instances become nested elements. Every scalar value, dates and ids included, is a
' String, leaving conversion and checking to the code that fills or reads these objects.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CapWiz
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Partial Public Class test
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Partial Public Class person_plus_officials
        
        ''' <summary>
        ''' Record that pairs three string keys with five rep_object slots. No XmlElement attributes
        ''' rename anything, so the property names are the XML element names; renaming a property
        ''' changes what the serializer reads and writes. The private field names matter separately:
        ''' the Serializable attribute makes runtime serialization capture fields rather than
        ''' properties.
        ''' </summary>
        Private external_idField As String
        
        ''' <summary>
        ''' capwiz_id and external_id are independent opaque strings; neither is checked for format,
        ''' uniqueness or agreement with the other.
        ''' </summary>
        Private capwiz_idField As String
        
        Private email_addressField As String
        
        ''' <summary>
        ''' A slot left at Nothing is left out of the outgoing XML, and a missing element on input
        ''' leaves the slot Nothing. Readers must test each slot before touching its members.
        ''' </summary>
        Private state_house_rep_1Field As rep_object
        
        Private state_senate_rep_1Field As rep_object
        
        Private us_house_rep_1Field As rep_object
        
        Private us_senator_1Field As rep_object
        
        ''' <summary>
        ''' The two senator entries are separate fields rather than a collection. Code that needs
        ''' every official reads us_senator_1, us_senator_2 and the three other slots one by one,
        ''' and must cope with any of them being Nothing.
        ''' </summary>
        Private us_senator_2Field As rep_object
        
        Public Property external_id() As String
            Get
                ' Getters return the backing field directly, with no lazy creation and no copying.
                ' The class-level DebuggerStepThrough attribute makes the debugger step over these
                ' accessors instead of into them.
                Return Me.external_idField
            End Get
            Set
                ' The value is stored as given, with no trimming: an id with surrounding spaces
                ' keeps them and is serialized with them.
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
                ' email_address is not checked for shape here; whatever text is assigned is what
                ' the serializer writes.
                Me.email_addressField = value
            End Set
        End Property
        
        Public Property state_house_rep_1() As rep_object
            Get
                ' A freshly constructed instance returns Nothing here until a value is assigned or
                ' deserialized, because nothing creates a default rep_object.
                Return Me.state_house_rep_1Field
            End Get
            Set
                ' The setter stores the reference itself. Later edits to the assigned rep_object
                ' therefore show through this property, and through any other slot or object
                ' holding the same instance.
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
                ' Assigning Nothing clears the slot, and the next serialization leaves its element
                ' out entirely.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Partial Public Class rep_object
        
        ''' <summary>
        ''' Flat record of nine strings that person_plus_officials and get_person_officialsResponse
        ''' nest in their slots. It keeps no reference back to its container, so one instance can
        ''' fill several slots at once. No constructor is declared, and XmlSerializer uses the
        ''' implicit public parameterless one when reading.
        ''' </summary>
        Private titleField As String
        
        Private first_nameField As String
        
        Private last_nameField As String
        
        Private partyField As String
        
        Private officeField As String
        
        ''' <summary>
        ''' district is text, so a value such as 07 keeps its leading zero; converting it to Integer
        ''' would give 7. Compare districts as strings, or convert both sides the same way.
        ''' </summary>
        Private districtField As String
        
        ''' <summary>
        ''' url is not parsed into a Uri, so a malformed address passes through untouched until some
        ''' caller tries to use it.
        ''' </summary>
        Private urlField As String
        
        ''' <summary>
        ''' full_description is its own field, not built from title, first_name, last_name, party or
        ''' office. It can disagree with them when they are changed one at a time.
        ''' </summary>
        Private full_descriptionField As String
        
        ''' <summary>
        ''' seat_id is stored as received; nothing in this class ties it to office or district.
        ''' </summary>
        Private seat_idField As String
        
        Public Property title() As String
            Get
                Return Me.titleField
            End Get
            Set
                ' There is no change notification: assigning a property raises no event, so bound
                ' views or caches do not learn of the update.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Partial Public Class person
        
        ''' <summary>
        ''' Full person record: two keys and email, name parts, subscription status, three district
        ''' fields, postal and contact details, last_update and a nested custom_fields block. Every
        ''' member can be set on its own, with no cross-field checks.
        ''' </summary>
        Private external_idField As String
        
        Private capwiz_idField As String
        
        Private email_addressField As String
        
        Private honorificField As String
        
        Private first_nameField As String
        
        Private last_nameField As String
        
        ''' <summary>
        ''' Free text, not an enumeration. A status word the reader does not expect is accepted here
        ''' and has to be handled wherever the value is interpreted.
        ''' </summary>
        Private subscription_statusField As String
        
        ''' <summary>
        ''' The federal and two state district fields are separate strings. Changing address, city,
        ''' state or zip does not recompute them.
        ''' </summary>
        Private federal_districtField As String
        
        Private state_district_lowerField As String
        
        Private state_district_upperField As String
        
        Private addressField As String
        
        Private cityField As String
        
        ''' <summary>
        ''' Declared without brackets, while get_person_informationResponse writes [state]. Brackets
        ''' only escape an identifier, so both map to an element named state.
        ''' </summary>
        Private stateField As String
        
        ''' <summary>
        ''' zip is a string, so 02134 keeps its leading zero, where an Integer would hold 2134.
        ''' ZIP+4 text with a hyphen also fits without conversion.
        ''' </summary>
        Private zipField As String
        
        Private countryField As String
        
        ''' <summary>
        ''' phone and fax keep whatever punctuation and spacing they arrive with; no normalization
        ''' happens here.
        ''' </summary>
        Private phoneField As String
        
        Private faxField As String
        
        ''' <summary>
        ''' last_update is text rather than DateTime, so no time-zone or format conversion happens
        ''' here. Comparing two values as strings orders them correctly only if the service uses a
        ''' fixed-width, sortable format.
        ''' </summary>
        Private last_updateField As String
        
        ''' <summary>
        ''' Nested block of optional fields. When it is Nothing no custom_fields element is written,
        ''' and readers must guard against Nothing before touching any fld_ property.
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
        
        ''' <summary>
        ''' The property has the same name as its type. The XML element takes the property's name,
        ''' custom_fields.
        ''' </summary>
        Public Property custom_fields() As custom_fields
            Get
                Return Me.custom_fieldsField
            End Get
            Set
                ' Setting this replaces the whole block by reference. Editing one fld_ value on
                ' the assigned object also changes what this person will serialize.
                Me.custom_fieldsField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Partial Public Class custom_fields
        
        ''' <summary>
        ''' Flat bag of thirty-two optional strings, each serialized under its exact property name,
        ''' fld_ prefix included. XmlSerializer by default ignores child elements that match no
        ''' property here, so an extra custom value the service sends is dropped unless a matching
        ''' property is added.
        ''' </summary>
        Private fld_ageField As String
        
        ''' <summary>
        ''' fld_age is text, not a number. A caller reading 42 must parse it, for example with
        ''' Integer.TryParse, and handle text that does not parse.
        ''' </summary>
        Private fld_bandField As String
        
        Private fld_car_typeField As String
        
        Private fld_childrenField As String
        
        ''' <summary>
        ''' Declaration order is by text, not by number: fld_client_field1, 100, 111 and 1234 come
        ''' before fld_client_field2. The numeric suffixes are simply part of each element name.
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
        ''' This name has an extra underscore, fld_client_field_5, unlike its siblings. The element
        ''' name follows that spelling exactly, so code looking for fld_client_field5 will not find
        ''' it.
        ''' </summary>
        Private fld_client_field_5Field As String
        
        ''' <summary>
        ''' Treated like every other member here; nothing in this class hides or skips it during
        ''' serialization.
        ''' </summary>
        Private fld_client_hidden1Field As String
        
        ''' <summary>
        ''' fld_date and fld_signup_date are strings with no parsing, so malformed dates are
        ''' accepted and surface only where a caller converts them.
        ''' </summary>
        Private fld_dateField As String
        
        Private fld_employedField As String
        
        Private fld_lastField As String
        
        Private fld_maillistField As String
        
        ''' <summary>
        ''' Spelled fld_martial. Element matching is exact, character by character, so this spelling
        ''' must stay as it is for the value to round-trip.
        ''' </summary>
        Private fld_martialField As String
        
        Private fld_memberField As String
        
        Private fld_member_caField As String
        
        Private fld_organizationField As String
        
        Private fld_question1Field As String
        
        Private fld_readField As String
        
        Private fld_replyField As String
        
        ''' <summary>
        ''' Kept apart from fld_date; the two date-like strings are not compared or related in this
        ''' class.
        ''' </summary>
        Private fld_signup_dateField As String
        
        Private fld_sportsField As String
        
        Private fld_static1Field As String
        
        Private fld_static2Field As String
        
        Private fld_static3Field As String
        
        ''' <summary>
        ''' fld_title sits in the custom block and has no link to honorific on person or title on
        ''' rep_object.
        ''' </summary>
        Private fld_titleField As String
        
        Private fld_vegetablesField As String
        
        Public Property fld_age() As String
            Get
                Return Me.fld_ageField
            End Get
            Set
                ' As elsewhere, the setter does no range or format check; an empty or unexpected
                ' value is stored and later sent unchanged.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Partial Public Class message
        
        ''' <summary>
        ''' Four-string record. date_sent is text and delivery_status is an unrestricted string, so
        ''' interpreting either depends on values the service chooses.
        ''' </summary>
        Private date_sentField As String
        
        Private subjectField As String
        
        Private delivery_statusField As String
        
        ''' <summary>
        ''' message_id also appears on action, which gives callers a key for matching an action to a
        ''' message. Nothing here enforces or checks that link.
        ''' </summary>
        Private message_idField As String
        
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
                ' subject is kept as given, with no length limit or trimming.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Partial Public Class action
        
        ''' <summary>
        ''' Ten-string record holding a capwiz_id, the action_date, recipient_full, alert data,
        ''' subject, two delivery-method fields, delivery_status and message_id. None of the fields
        ''' is derived from another.
        ''' </summary>
        Private capwiz_idField As String
        
        Private action_dateField As String
        
        Private recipient_fullField As String
        
        ''' <summary>
        ''' alert and alert_id are independent fields; one being set says nothing about whether the
        ''' other is.
        ''' </summary>
        Private alertField As String
        
        Private subjectField As String
        
        ''' <summary>
        ''' The intended and actual delivery methods are stored separately so a caller can compare
        ''' them. They are not reconciled here, and either may be Nothing if its element was absent.
        ''' </summary>
        Private intended_delivery_methodField As String
        
        Private actual_delivery_methodField As String
        
        Private delivery_statusField As String
        
        Private alert_idField As String
        
        Private message_idField As String
        
        Public Property capwiz_id() As String
            Get
                Return Me.capwiz_idField
            End Get
            Set
                Me.capwiz_idField = value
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
        
        ''' <summary>
        ''' recipient_full is a single string, not split into parts, so callers that need individual
        ''' name parts must parse it themselves.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Partial Public Class testResponse
        
        ''' <summary>
        ''' Response-shaped class with AnonymousType set, so its XML type is anonymous and takes its
        ''' shape from the element that contains it. It holds result and transaction_time, both as
        ''' strings.
        ''' </summary>
        Private resultField As String
        
        Private transaction_timeField As String
        
        Public Property result() As String
            Get
                Return Me.resultField
            End Get
            Set
                ' result is plain text; success or failure has to be judged by comparing its
                ' contents, since no Boolean or code field exists.
                Me.resultField = value
            End Set
        End Property
        
        Public Property transaction_time() As String
            Get
                Return Me.transaction_timeField
            End Get
            Set
                ' transaction_time is not converted to DateTime, so callers that need a time value
                ' must parse it.
                Me.transaction_timeField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Partial Public Class test_auth
        
        ''' <summary>
        ''' Credential triple of authuser, authpass and client_id. The same three properties open
        ''' reset_sync_window and each lookup request below, but every class keeps its own fields,
        ''' so all three must be set on each request object separately.
        ''' </summary>
        Private authuserField As String
        
        Private authpassField As String
        
        Private client_idField As String
        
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
        
        ''' <summary>
        ''' client_id is a string like the other credentials; no format is imposed.
        ''' </summary>
        Public Property client_id() As String
            Get
                Return Me.client_idField
            End Get
            Set
                Me.client_idField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Partial Public Class test_authResponse
        
        ''' <summary>
        ''' Adds transaction_id to the result and transaction_time pair that testResponse carries.
        ''' No base class is shared between the two, so code handling both must read each type
        ''' separately.
        ''' </summary>
        Private resultField As String
        
        Private transaction_idField As String
        
        Private transaction_timeField As String
        
        Public Property result() As String
            Get
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
        
        Public Property transaction_id() As String
            Get
                Return Me.transaction_idField
            End Get
            Set
                ' transaction_id is opaque text that callers can log or correlate; this class
                ' gives it no further meaning.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Partial Public Class reset_sync_window
        
        ''' <summary>
        ''' The credential triple plus reset_date. Because reset_date is text, the caller must
        ''' format it as the service expects before assigning; no format is imposed here.
        ''' </summary>
        Private authuserField As String
        
        Private authpassField As String
        
        Private client_idField As String
        
        Private reset_dateField As String
        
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
        
        Public Property reset_date() As String
            Get
                Return Me.reset_dateField
            End Get
            Set
                ' An empty or Nothing reset_date is stored as is, and a Nothing value is left out
                ' of the serialized request.
                Me.reset_dateField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Partial Public Class reset_sync_windowResponse
        
        ''' <summary>
        ''' Returns transaction_id, transaction_time and status_msg. Unlike test_authResponse it has
        ''' no result field, so outcome checks rely on the status_msg text.
        ''' </summary>
        Private transaction_idField As String
        
        Private transaction_timeField As String
        
        Private status_msgField As String
        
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
                ' status_msg is free text; its contents are not parsed or checked here.
                Me.status_msgField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Partial Public Class get_person_information
        
        ''' <summary>
        ''' Request-shaped class: the credential triple plus id_type and id_value. These travel as
        ''' two independent strings, and nothing here checks that the value fits the type or that
        ''' either one is set.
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
                ' The setter accepts any text, so swapping id_type and id_value compiles and
                ' serializes without complaint; only the receiving side can notice.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Partial Public Class get_person_informationResponse
        
        ''' <summary>
        ''' Carries the same eighteen person fields as person, in the same order, without
        ''' custom_fields, plus transaction_id and transaction_time. It shares no base class with
        ''' person, so moving data into a person means copying field by field.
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
        
        ''' <summary>
        ''' The brackets only escape the identifier. The property and its XML element are still
        ''' named state, matching person.state.
        ''' </summary>
        Public Property [state]() As String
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
                ' last_update stays text here as in person, so values copied between the two
                ' classes need no conversion.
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
                ' The two transaction fields come after the person fields; person has nowhere to
                ' hold them, so they are lost if only the person data is copied.
                Me.transaction_timeField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Partial Public Class get_person_information_plus
        
        ''' <summary>
        ''' The same five request properties as get_person_information. The two classes differ only
        ''' by name, and therefore by the XML element each one maps to.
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
                ' As in the other lookup requests, id_value is unconstrained text with no pairing
                ' check against id_type.
                Me.id_valueField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Partial Public Class get_person_information_plusResponse
        
        ''' <summary>
        ''' Like get_person_informationResponse, but followed by custom_fields, so it holds
        ''' everything person does plus the two transaction fields.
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
        ''' Nothing when the response carries no custom_fields element; readers must check for that
        ''' before reading any fld_ value.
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
        
        Public Property [state]() As String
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
        
        Public Property custom_fields() As custom_fields
            Get
                Return Me.custom_fieldsField
            End Get
            Set
                ' Assigning stores the reference, so a custom_fields instance copied from here
                ' into a person is shared by both objects, not duplicated.
                Me.custom_fieldsField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Partial Public Class get_person_officials
        
        ''' <summary>
        ''' Again the credential triple and the id_type and id_value pair; only the class name
        ''' separates it from the two lookup requests above.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Partial Public Class get_person_officialsResponse
        
        ''' <summary>
        ''' Like person_plus_officials, but adds state before the rep_object slots and
        ''' transaction_id and transaction_time after them. The two classes share no base type, so
        ''' moving data between them means copying each of the five slots.
        ''' </summary>
        Private external_idField As String
        
        Private capwiz_idField As String
        
        Private email_addressField As String
        
        ''' <summary>
        ''' Declared without brackets, as in person; that makes no difference to serialization.
        ''' </summary>
        Private stateField As String
        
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
        
        ''' <summary>
        ''' Any of the five slots may come back Nothing when the response omits that element, so
        ''' each one needs its own check.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Partial Public Class get_person_activity
        
        ''' <summary>
        ''' Its members match get_person_information's exactly, so a change to the request fields
        ''' has to be repeated by hand in each of these request classes.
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
                ' id_value is stored unchecked, like the other request strings, and serialized
                ' exactly as assigned.
                Me.id_valueField = value
            End Set
        End Property
    End Class
    
End Namespace
