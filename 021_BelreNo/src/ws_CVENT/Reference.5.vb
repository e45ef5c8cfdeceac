' Defines the data types a SOAP web-service proxy exchanges: a guest record, a set of RFP
' parameters, a supplier record, and three small detail types that a supplier carries as lists.
' Every class is a passive holder. Each private backing field is exposed through a get/set
' property that stores or returns the value unchanged, and XmlSerializer uses the property
' attributes to map scalars to XML attributes and arrays to repeated child elements in the schema
' namespace. Each Date, Integer, Double and Boolean member is paired with a ...Specified flag, and
' the serializer writes that member only when its flag is True. On deserialization the serializer
' sets the flag when the attribute is present, so callers must set or check the value and its flag
' together. Option Strict rejects implicit narrowing and late binding in these accessors.
Option Strict On
Option Explicit On


Namespace ws_CVENT
    
    ''' <summary>
    ''' Guest holds three things: the event it belongs to (ID, title and code), its links to a
    ''' registration (RegistrationID and GuestConfirmationNumber), and personal, identity, contact,
    ''' audit, opt-out, participation and status data. XmlType places the type in the service's
    ''' schema namespace, so both reading and writing match elements only in that namespace.
    ''' Changing the namespace stops this class from round-tripping with the service.
    ''' DebuggerStepThrough makes the debugger step over the trivial accessors below. Serializable
    ''' allows these private fields to be serialized outside XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class Guest
        Inherits CvObject
        
        ''' <summary>
        ''' Starts as Nothing. While it is Nothing the serializer writes no CustomFieldDetail
        ''' elements for this guest.
        ''' </summary>
        Private customFieldDetailField() As CustomFieldDetail
        
        ''' <summary>
        ''' Every String field in this class defaults to Nothing. The serializer omits an attribute
        ''' whose string is Nothing but writes an empty attribute for an empty string, so Nothing
        ''' and "" produce different XML.
        ''' </summary>
        Private eventIDField As String
        
        Private eventTitleField As String
        
        Private eventCodeField As String
        
        Private guestConfirmationNumberField As String
        
        Private registrationIDField As String
        
        Private firstNameField As String
        
        Private middleNameField As String
        
        Private lastNameField As String
        
        Private nicknameField As String
        
        Private genderField As String
        
        ''' <summary>
        ''' A Date cannot be Nothing, so an unset birth date holds Date.MinValue. It stays out of
        ''' the XML only because its companion flag below is False by default.
        ''' </summary>
        Private dateOfBirthField As Date
        
        ''' <summary>
        ''' Presence flag for dateOfBirthField. It reaches the serializer through the
        ''' DateOfBirthSpecified property, which the serializer pairs with DateOfBirth by the
        ''' Specified name suffix.
        ''' </summary>
        Private dateOfBirthFieldSpecified As Boolean
        
        Private socialSecurityNumberField As String
        
        Private nationalIdentificationNumberField As String
        
        Private passportNumberField As String
        
        Private passportCountryField As String
        
        Private companyField As String
        
        Private designationField As String
        
        Private titleField As String
        
        Private phoneField As String
        
        Private mobileField As String
        
        Private emailField As String
        
        Private cCEmailField As String
        
        Private address1Field As String
        
        Private address2Field As String
        
        Private address3Field As String
        
        Private cityField As String
        
        Private stateField As String
        
        ''' <summary>
        ''' Each audit date from here on (registration, created, last modified, last opt-out) has
        ''' its own flag. Setting a date without its flag leaves that date out of the outgoing XML.
        ''' </summary>
        Private registrationDateField As Date
        
        Private registrationDateFieldSpecified As Boolean
        
        Private createdDateField As Date
        
        Private createdDateFieldSpecified As Boolean
        
        Private createdByField As String
        
        Private lastModifiedDateField As Date
        
        Private lastModifiedDateFieldSpecified As Boolean
        
        Private lastModifiedByField As String
        
        Private lastOptOutDateField As Date
        
        Private lastOptOutDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Boolean has only two states, so False alone cannot mean 'not sent'.
        ''' optedOutFieldSpecified supplies the third state, absent.
        ''' </summary>
        Private optedOutField As Boolean
        
        Private optedOutFieldSpecified As Boolean
        
        ''' <summary>
        ''' participantField has the same two-field pairing as optedOutField, with
        ''' participantFieldSpecified marking presence.
        ''' </summary>
        Private participantField As Boolean
        
        Private participantFieldSpecified As Boolean
        
        Private statusField As String
        
        ''' <summary>
        ''' Serialized as CustomFieldDetail child elements placed directly inside the Guest element,
        ''' one per array item, with no wrapping list element. Reading collects them back in
        ''' document order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("CustomFieldDetail")>  _
        Public Property CustomFieldDetail() As CustomFieldDetail()
            Get
                ' Returns the stored array reference itself, so changes a caller makes to its
                ' items also change this Guest.
                Return Me.customFieldDetailField
            End Get
            Set
                ' Stores the caller's array reference without copying it, so the caller and this
                ' Guest share the same items.
                Me.customFieldDetailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each scalar here has an unnamed XmlAttribute, so the XML attribute name equals the
        ''' property name, for example EventID="..." on the Guest element. Renaming a property
        ''' therefore also renames its attribute on the wire.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventID() As String
            Get
                Return Me.eventIDField
            End Get
            Set
                Me.eventIDField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventTitle() As String
            Get
                Return Me.eventTitleField
            End Get
            Set
                Me.eventTitleField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventCode() As String
            Get
                Return Me.eventCodeField
            End Get
            Set
                Me.eventCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Held and sent as text. No format or uniqueness is checked in this class.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property GuestConfirmationNumber() As String
            Get
                Return Me.guestConfirmationNumberField
            End Get
            Set
                Me.guestConfirmationNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' RegistrationID is plain text like EventID. Nothing here checks that it belongs to the
        ''' same event.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RegistrationID() As String
            Get
                Return Me.registrationIDField
            End Get
            Set
                Me.registrationIDField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property FirstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property MiddleName() As String
            Get
                Return Me.middleNameField
            End Get
            Set
                Me.middleNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Nickname() As String
            Get
                Return Me.nicknameField
            End Get
            Set
                Me.nicknameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Gender() As String
            Get
                Return Me.genderField
            End Get
            Set
                Me.genderField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as an xs:dateTime attribute, but only when DateOfBirthSpecified is True. For
        ''' example, setting DateOfBirth to a real date while leaving the flag False produces no
        ''' DateOfBirth attribute at all.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property DateOfBirth() As Date
            Get
                Return Me.dateOfBirthField
            End Get
            Set
                Me.dateOfBirthField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML. After deserialization the flag is True exactly
        ''' when the document carried a DateOfBirth attribute. When it is False, DateOfBirth still
        ''' holds Date.MinValue and should not be read as a birth date.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DateOfBirthSpecified() As Boolean
            Get
                Return Me.dateOfBirthFieldSpecified
            End Get
            Set
                Me.dateOfBirthFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored and serialized as plain text like every other string attribute. This class
        ''' applies no formatting or masking.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SocialSecurityNumber() As String
            Get
                Return Me.socialSecurityNumberField
            End Get
            Set
                Me.socialSecurityNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property NationalIdentificationNumber() As String
            Get
                Return Me.nationalIdentificationNumberField
            End Get
            Set
                Me.nationalIdentificationNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property PassportNumber() As String
            Get
                Return Me.passportNumberField
            End Get
            Set
                Me.passportNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A free string with no check against any country list.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property PassportCountry() As String
            Get
                Return Me.passportCountryField
            End Get
            Set
                Me.passportCountryField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Company() As String
            Get
                Return Me.companyField
            End Get
            Set
                Me.companyField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Designation() As String
            Get
                Return Me.designationField
            End Get
            Set
                Me.designationField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Title and Designation are separate attributes; nothing links or derives one from the
        ''' other.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Phone() As String
            Get
                Return Me.phoneField
            End Get
            Set
                Me.phoneField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Mobile() As String
            Get
                Return Me.mobileField
            End Get
            Set
                Me.mobileField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Email and CCEmail are independent strings, and neither is checked for address syntax
        ''' here.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CCEmail() As String
            Get
                Return Me.cCEmailField
            End Get
            Set
                Me.cCEmailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The three address lines are sent as three separate attributes. An empty line and a
        ''' Nothing line differ in output: the empty one appears as an attribute with an empty
        ''' value.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Address1() As String
            Get
                Return Me.address1Field
            End Get
            Set
                Me.address1Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Address2() As String
            Get
                Return Me.address2Field
            End Get
            Set
                Me.address2Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Address3() As String
            Get
                Return Me.address3Field
            End Get
            Set
                Me.address3Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property State() As String
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only when RegistrationDateSpecified is True. Code that copies a registration
        ''' date from one Guest to another must copy the flag as well, or the date silently drops
        ''' from the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RegistrationDate() As Date
            Get
                Return Me.registrationDateField
            End Get
            Set
                Me.registrationDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set by the serializer when a RegistrationDate attribute was read. Set it yourself before
        ''' sending a date.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RegistrationDateSpecified() As Boolean
            Get
                Return Me.registrationDateFieldSpecified
            End Get
            Set
                Me.registrationDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' CreatedDate and CreatedBy form an audit pair, but only the date is gated by a flag.
        ''' CreatedBy is written whenever it is not Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CreatedDate() As Date
            Get
                Return Me.createdDateField
            End Get
            Set
                Me.createdDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Leave this False to omit CreatedDate entirely instead of sending Date.MinValue.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CreatedDateSpecified() As Boolean
            Get
                Return Me.createdDateFieldSpecified
            End Get
            Set
                Me.createdDateFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CreatedBy() As String
            Get
                Return Me.createdByField
            End Get
            Set
                Me.createdByField = value
            End Set
        End Property
        
        ''' <summary>
        ''' LastModifiedDate follows the same value-plus-flag rule. This class never updates it on
        ''' its own when other properties change.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property LastModifiedDate() As Date
            Get
                Return Me.lastModifiedDateField
            End Get
            Set
                Me.lastModifiedDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' True after reading means a LastModifiedDate attribute was present in the document.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LastModifiedDateSpecified() As Boolean
            Get
                Return Me.lastModifiedDateFieldSpecified
            End Get
            Set
                Me.lastModifiedDateFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property LastModifiedBy() As String
            Get
                Return Me.lastModifiedByField
            End Get
            Set
                Me.lastModifiedByField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No relation to OptedOut is enforced. A date can be present while OptedOut is False, and
        ''' the reverse is also possible.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property LastOptOutDate() As Date
            Get
                Return Me.lastOptOutDateField
            End Get
            Set
                Me.lastOptOutDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gates LastOptOutDate in the same way as the other date flags.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LastOptOutDateSpecified() As Boolean
            Get
                Return Me.lastOptOutDateFieldSpecified
            End Get
            Set
                Me.lastOptOutDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as xs:boolean ("true" or "false"), but only when OptedOutSpecified is True.
        ''' With the flag False the attribute is absent whatever OptedOut holds, so an intended
        ''' explicit False must also set the flag.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property OptedOut() As Boolean
            Get
                Return Me.optedOutField
            End Get
            Set
                Me.optedOutField = value
            End Set
        End Property
        
        ''' <summary>
        ''' After reading, True means the document carried an OptedOut attribute, even if its value
        ''' was false. Test this flag before treating OptedOut = False as a real answer.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property OptedOutSpecified() As Boolean
            Get
                Return Me.optedOutFieldSpecified
            End Get
            Set
                Me.optedOutFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the same rule as OptedOut: the value is written only when ParticipantSpecified
        ''' is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Participant() As Boolean
            Get
                Return Me.participantField
            End Get
            Set
                Me.participantField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Distinguishes an explicit Participant = False from no value at all.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ParticipantSpecified() As Boolean
            Get
                Return Me.participantFieldSpecified
            End Get
            Set
                Me.participantFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A free string. No set of allowed statuses is enforced here.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' RFPParameters bundles the inputs for an RFP: its type, name and description, two deadline
    ''' dates, the currency, an internal note, the event's name, dates and attendee count, the
    ''' destinations, the organization, a budgeted room rate, and a key contact flattened into
    ''' attributes. It has no child elements, so all of its data sits in attributes of one element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class RFPParameters
        Inherits CvObject
        
        ''' <summary>
        ''' Odd prefixes such as rFP come from the property names, and the attribute names follow
        ''' those properties exactly.
        ''' </summary>
        Private rFPTypeField As String
        
        Private rFPNameField As String
        
        ''' <summary>
        ''' Six value-type members here (four dates, one Integer, one Double) each carry a Specified
        ''' companion. Every one of them stays out of the XML until its flag is set.
        ''' </summary>
        Private responseDueDateField As Date
        
        Private responseDueDateFieldSpecified As Boolean
        
        Private decisionDateField As Date
        
        Private decisionDateFieldSpecified As Boolean
        
        Private currencyCodeField As String
        
        Private rFPDescriptionField As String
        
        Private internalNoteField As String
        
        Private eventNameField As String
        
        Private eventStartDateField As Date
        
        Private eventStartDateFieldSpecified As Boolean
        
        Private eventEndDateField As Date
        
        Private eventEndDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Defaults to 0. Without totalAttendeesFieldSpecified, 0 would be indistinguishable from
        ''' 'not given'.
        ''' </summary>
        Private totalAttendeesField As Integer
        
        Private totalAttendeesFieldSpecified As Boolean
        
        Private destinationsUnderConsiderationField As String
        
        Private organizationIdField As String
        
        ''' <summary>
        ''' Defaults to 0.0 and is sent only when budgetedRoomRateFieldSpecified is True.
        ''' </summary>
        Private budgetedRoomRateField As Double
        
        Private budgetedRoomRateFieldSpecified As Boolean
        
        Private keyContactFirstNameField As String
        
        Private keyContactLastNameField As String
        
        Private keyContactTitleField As String
        
        Private keyContactEmailAddressField As String
        
        Private keyContactPhoneField As String
        
        Private keyContactFaxField As String
        
        Private keyContactMobilePhoneField As String
        
        Private keyContactOrganizationField As String
        
        Private keyContactAddress1Field As String
        
        Private keyContactAddress2Field As String
        
        Private keyContactAddress3Field As String
        
        Private keyContactCityField As String
        
        Private keyContactStateCodeField As String
        
        Private keyContactPostalCodeField As String
        
        Private keyContactCountryCodeField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RFPType() As String
            Get
                Return Me.rFPTypeField
            End Get
            Set
                Me.rFPTypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RFPName() As String
            Get
                Return Me.rFPNameField
            End Get
            Set
                Me.rFPNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as xs:dateTime only when ResponseDueDateSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ResponseDueDate() As Date
            Get
                Return Me.responseDueDateField
            End Get
            Set
                Me.responseDueDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' After reading, True means a ResponseDueDate attribute was present. When it is False,
        ''' ResponseDueDate holds Date.MinValue.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ResponseDueDateSpecified() As Boolean
            Get
                Return Me.responseDueDateFieldSpecified
            End Get
            Set
                Me.responseDueDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' No order between DecisionDate and ResponseDueDate is checked here. Either may be
        ''' earlier, or only one may be sent.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property DecisionDate() As Date
            Get
                Return Me.decisionDateField
            End Get
            Set
                Me.decisionDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gates DecisionDate. Leaving it False omits the attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DecisionDateSpecified() As Boolean
            Get
                Return Me.decisionDateFieldSpecified
            End Get
            Set
                Me.decisionDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A plain string that is not checked against any currency code list. It is the only
        ''' currency indicator in this class.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CurrencyCode() As String
            Get
                Return Me.currencyCodeField
            End Get
            Set
                Me.currencyCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RFPDescription() As String
            Get
                Return Me.rFPDescriptionField
            End Get
            Set
                Me.rFPDescriptionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized like every other attribute. Nothing here keeps it from going out with the
        ''' rest of the parameters.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property InternalNote() As String
            Get
                Return Me.internalNoteField
            End Get
            Set
                Me.internalNoteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventName() As String
            Get
                Return Me.eventNameField
            End Get
            Set
                Me.eventNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' EventStartDate and EventEndDate are independent. No check stops the end from preceding
        ''' the start, and either may be sent without the other.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventStartDate() As Date
            Get
                Return Me.eventStartDateField
            End Get
            Set
                Me.eventStartDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be True for EventStartDate to appear in the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EventStartDateSpecified() As Boolean
            Get
                Return Me.eventStartDateFieldSpecified
            End Get
            Set
                Me.eventStartDateFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventEndDate() As Date
            Get
                Return Me.eventEndDateField
            End Get
            Set
                Me.eventEndDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be True for EventEndDate to appear in the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EventEndDateSpecified() As Boolean
            Get
                Return Me.eventEndDateFieldSpecified
            End Get
            Set
                Me.eventEndDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as xs:int. For example, TotalAttendees = 250 with TotalAttendeesSpecified = True
        ''' writes TotalAttendees="250". Reading a value outside the Int32 range fails
        ''' deserialization. No lower bound is checked, so a negative count passes through.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property TotalAttendees() As Integer
            Get
                Return Me.totalAttendeesField
            End Get
            Set
                Me.totalAttendeesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Lets a caller send an explicit 0 attendees. Setting this to True while TotalAttendees is
        ''' 0 writes TotalAttendees="0".
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TotalAttendeesSpecified() As Boolean
            Get
                Return Me.totalAttendeesFieldSpecified
            End Get
            Set
                Me.totalAttendeesFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A single string. Any list format inside it is left to the code that fills and reads it.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property DestinationsUnderConsideration() As String
            Get
                Return Me.destinationsUnderConsiderationField
            End Get
            Set
                Me.destinationsUnderConsiderationField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property OrganizationId() As String
            Get
                Return Me.organizationIdField
            End Get
            Set
                Me.organizationIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as xs:double using invariant formatting, so 150.5 goes out as "150.5" on any
        ''' machine culture. It is sent only if BudgetedRoomRateSpecified is True, and no conversion
        ''' ties it to CurrencyCode.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property BudgetedRoomRate() As Double
            Get
                Return Me.budgetedRoomRateField
            End Get
            Set
                Me.budgetedRoomRateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set this with BudgetedRoomRate. Otherwise the rate is silently omitted.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BudgetedRoomRateSpecified() As Boolean
            Get
                Return Me.budgetedRoomRateFieldSpecified
            End Get
            Set
                Me.budgetedRoomRateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The KeyContact properties make up one contact flattened onto this element. There is no
        ''' nested contact object, so each part is set and checked individually, and any of them may
        ''' be Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property KeyContactFirstName() As String
            Get
                Return Me.keyContactFirstNameField
            End Get
            Set
                Me.keyContactFirstNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property KeyContactLastName() As String
            Get
                Return Me.keyContactLastNameField
            End Get
            Set
                Me.keyContactLastNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property KeyContactTitle() As String
            Get
                Return Me.keyContactTitleField
            End Get
            Set
                Me.keyContactTitleField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Not checked for address syntax.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property KeyContactEmailAddress() As String
            Get
                Return Me.keyContactEmailAddressField
            End Get
            Set
                Me.keyContactEmailAddressField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property KeyContactPhone() As String
            Get
                Return Me.keyContactPhoneField
            End Get
            Set
                Me.keyContactPhoneField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property KeyContactFax() As String
            Get
                Return Me.keyContactFaxField
            End Get
            Set
                Me.keyContactFaxField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property KeyContactMobilePhone() As String
            Get
                Return Me.keyContactMobilePhoneField
            End Get
            Set
                Me.keyContactMobilePhoneField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property KeyContactOrganization() As String
            Get
                Return Me.keyContactOrganizationField
            End Get
            Set
                Me.keyContactOrganizationField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like Guest, the contact address has three free lines, each written only when not
        ''' Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property KeyContactAddress1() As String
            Get
                Return Me.keyContactAddress1Field
            End Get
            Set
                Me.keyContactAddress1Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property KeyContactAddress2() As String
            Get
                Return Me.keyContactAddress2Field
            End Get
            Set
                Me.keyContactAddress2Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property KeyContactAddress3() As String
            Get
                Return Me.keyContactAddress3Field
            End Get
            Set
                Me.keyContactAddress3Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property KeyContactCity() As String
            Get
                Return Me.keyContactCityField
            End Get
            Set
                Me.keyContactCityField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as given. Nothing checks the code against a list of states or against
        ''' KeyContactCountryCode.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property KeyContactStateCode() As String
            Get
                Return Me.keyContactStateCodeField
            End Get
            Set
                Me.keyContactStateCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Held as a string so that leading zeros and letters survive the round trip.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property KeyContactPostalCode() As String
            Get
                Return Me.keyContactPostalCodeField
            End Get
            Set
                Me.keyContactPostalCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A free string. The code format is not validated here.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property KeyContactCountryCode() As String
            Get
                Return Me.keyContactCountryCodeField
            End Get
            Set
                Me.keyContactCountryCodeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Supplier describes a venue. It carries three lists that are written as repeated child
    ''' elements (images, rate-history references, external identifiers) and attribute-mapped
    ''' identity, contact, address, currency, description, policy, room counts and two completeness
    ''' scores. Only the two completeness scores use Specified flags; every other scalar is a
    ''' string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class Supplier
        Inherits CvObject
        
        ''' <summary>
        ''' This array and the two below start as Nothing. Each writes no elements until it is
        ''' assigned.
        ''' </summary>
        Private imageDetailField() As SupplierImageDetail
        
        Private rateHistoryDetailField() As SupplierRateHistoryDetail
        
        Private externalIdDetailField() As SupplierExternalIdDetail
        
        Private idField As String
        
        Private nameField As String
        
        Private venueCodeField As String
        
        Private venueTypeField As String
        
        Private brandField As String
        
        Private chainAffiliationField As String
        
        Private mainPhoneNumberField As String
        
        Private mainFaxNumberField As String
        
        Private salesPhoneNumberField As String
        
        Private salesFaxNumberField As String
        
        Private sourceIdField As String
        
        Private venueWebsiteURLField As String
        
        Private cventStarRatingField As String
        
        Private address1Field As String
        
        Private address2Field As String
        
        Private cityField As String
        
        Private stateField As String
        
        Private stateCodeField As String
        
        Private postalCodeField As String
        
        Private countryField As String
        
        Private countryCodeField As String
        
        Private metroAreaField As String
        
        Private currencyField As String
        
        Private descriptionField As String
        
        Private cancellationPolicyField As String
        
        ''' <summary>
        ''' The four room-count fields are strings, because their properties map them to the
        ''' unbounded xs:integer type.
        ''' </summary>
        Private totalSleepRoomsField As String
        
        Private totalSingleRoomsField As String
        
        Private totalDoubleRoomsField As String
        
        Private totalSuitesField As String
        
        ''' <summary>
        ''' A Double paired with a flag, so that a score of 0.0 can be sent on purpose and still be
        ''' told apart from 'not sent'.
        ''' </summary>
        Private profileCompletenessField As Double
        
        Private profileCompletenessFieldSpecified As Boolean
        
        Private proposalDefaultCompletenessField As Double
        
        Private proposalDefaultCompletenessFieldSpecified As Boolean
        
        ''' <summary>
        ''' Each SupplierImageDetail becomes one ImageDetail child element directly under Supplier,
        ''' with no wrapper list element. Reading builds the array from those elements in document
        ''' order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ImageDetail")>  _
        Public Property ImageDetail() As SupplierImageDetail()
            Get
                Return Me.imageDetailField
            End Get
            Set
                Me.imageDetailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' One RateHistoryDetail element per item. Each item only carries an identifier.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RateHistoryDetail")>  _
        Public Property RateHistoryDetail() As SupplierRateHistoryDetail()
            Get
                Return Me.rateHistoryDetailField
            End Get
            Set
                Me.rateHistoryDetailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' One ExternalIdDetail element per item. Duplicate items are written as they are.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ExternalIdDetail")>  _
        Public Property ExternalIdDetail() As SupplierExternalIdDetail()
            Get
                Return Me.externalIdDetailField
            End Get
            Set
                Me.externalIdDetailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as an attribute literally named ID. Nothing checks it for uniqueness.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ID() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Supplier's Name is a plain attribute; Description, defined further down, is a separate
        ''' attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property VenueCode() As String
            Get
                Return Me.venueCodeField
            End Get
            Set
                Me.venueCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property VenueType() As String
            Get
                Return Me.venueTypeField
            End Get
            Set
                Me.venueTypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Brand() As String
            Get
                Return Me.brandField
            End Get
            Set
                Me.brandField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ChainAffiliation() As String
            Get
                Return Me.chainAffiliationField
            End Get
            Set
                Me.chainAffiliationField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property MainPhoneNumber() As String
            Get
                Return Me.mainPhoneNumberField
            End Get
            Set
                Me.mainPhoneNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property MainFaxNumber() As String
            Get
                Return Me.mainFaxNumberField
            End Get
            Set
                Me.mainFaxNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SalesPhoneNumber() As String
            Get
                Return Me.salesPhoneNumberField
            End Get
            Set
                Me.salesPhoneNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SalesFaxNumber() As String
            Get
                Return Me.salesFaxNumberField
            End Get
            Set
                Me.salesFaxNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' SourceId is a separate attribute from ID, and nothing keeps the two consistent.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SourceId() As String
            Get
                Return Me.sourceIdField
            End Get
            Set
                Me.sourceIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sent as given, with no URL check.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property VenueWebsiteURL() As String
            Get
                Return Me.venueWebsiteURLField
            End Get
            Set
                Me.venueWebsiteURLField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as a string, so no numeric comparison or range check happens here.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CventStarRating() As String
            Get
                Return Me.cventStarRatingField
            End Get
            Set
                Me.cventStarRatingField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Address1() As String
            Get
                Return Me.address1Field
            End Get
            Set
                Me.address1Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Address2() As String
            Get
                Return Me.address2Field
            End Get
            Set
                Me.address2Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        ''' <summary>
        ''' State and StateCode are both kept, and nothing keeps them consistent.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property State() As String
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StateCode() As String
            Get
                Return Me.stateCodeField
            End Get
            Set
                Me.stateCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A string, so leading zeros and letters pass through unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property PostalCode() As String
            Get
                Return Me.postalCodeField
            End Get
            Set
                Me.postalCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Country() As String
            Get
                Return Me.countryField
            End Get
            Set
                Me.countryField = value
            End Set
        End Property
        
        ''' <summary>
        ''' CountryCode and Country are kept separately, with no check that they agree.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CountryCode() As String
            Get
                Return Me.countryCodeField
            End Get
            Set
                Me.countryCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property MetroArea() As String
            Get
                Return Me.metroAreaField
            End Get
            Set
                Me.metroAreaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A free string, independent of any currency on other types in this namespace.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Currency() As String
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CancellationPolicy() As String
            Get
                Return Me.cancellationPolicyField
            End Get
            Set
                Me.cancellationPolicyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType "integer" maps the unbounded xs:integer type to a String, so the text is held
        ''' without numeric conversion. Parse it before doing arithmetic: "120" parses to 120, while
        ''' a value too large for Int32 makes Integer.Parse throw.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property TotalSleepRooms() As String
            Get
                Return Me.totalSleepRoomsField
            End Get
            Set
                Me.totalSleepRoomsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing requires the single, double and suite counts to add up to TotalSleepRooms. For
        ''' example, 40 + 60 + 10 need not equal 120.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property TotalSingleRooms() As String
            Get
                Return Me.totalSingleRoomsField
            End Get
            Set
                Me.totalSingleRoomsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same string-for-xs:integer mapping as TotalSleepRooms.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property TotalDoubleRooms() As String
            Get
                Return Me.totalDoubleRoomsField
            End Get
            Set
                Me.totalDoubleRoomsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same string-for-xs:integer mapping. Nothing rejects a negative number or non-numeric
        ''' text before it is sent.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property TotalSuites() As String
            Get
                Return Me.totalSuitesField
            End Get
            Set
                Me.totalSuitesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only when ProfileCompletenessSpecified is True. No range is enforced on the
        ''' value.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ProfileCompleteness() As Double
            Get
                Return Me.profileCompletenessField
            End Get
            Set
                Me.profileCompletenessField = value
            End Set
        End Property
        
        ''' <summary>
        ''' True after reading means the attribute was present. Set it before sending
        ''' ProfileCompleteness.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ProfileCompletenessSpecified() As Boolean
            Get
                Return Me.profileCompletenessFieldSpecified
            End Get
            Set
                Me.profileCompletenessFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sent only with ProposalDefaultCompletenessSpecified = True, and independent of
        ''' ProfileCompleteness.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ProposalDefaultCompleteness() As Double
            Get
                Return Me.proposalDefaultCompletenessField
            End Get
            Set
                Me.proposalDefaultCompletenessField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Distinguishes a sent 0.0 from no value for ProposalDefaultCompleteness.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ProposalDefaultCompletenessSpecified() As Boolean
            Get
                Return Me.proposalDefaultCompletenessFieldSpecified
            End Get
            Set
                Me.proposalDefaultCompletenessFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Each SupplierImageDetail is serialized as one ImageDetail element inside a Supplier, with
    ''' its three strings as attributes. Unlike the three larger classes in this file, it does not
    ''' inherit CvObject.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class SupplierImageDetail
        
        Private imageNameField As String
        
        Private imageCategoryField As String
        
        Private imageUrlField As String
        
        ''' <summary>
        ''' No rule ties ImageName to ImageUrl or makes either unique within a supplier's list.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ImageName() As String
            Get
                Return Me.imageNameField
            End Get
            Set
                Me.imageNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ImageCategory() As String
            Get
                Return Me.imageCategoryField
            End Get
            Set
                Me.imageCategoryField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored and sent as given, with no URL validation.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ImageUrl() As String
            Get
                Return Me.imageUrlField
            End Get
            Set
                Me.imageUrlField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' SupplierRateHistoryDetail wraps a single identifier string and does not inherit CvObject.
    ''' Each instance becomes one RateHistoryDetail element under Supplier.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class SupplierRateHistoryDetail
        
        Private rateHistoryIdField As String
        
        ''' <summary>
        ''' Written as RateHistoryId="..." only when it is not Nothing. An item with Nothing here
        ''' still produces an empty RateHistoryDetail element.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RateHistoryId() As String
            Get
                Return Me.rateHistoryIdField
            End Get
            Set
                Me.rateHistoryIdField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' SupplierExternalIdDetail holds an identifier together with the kind of identifier it is, and
    ''' each instance becomes one ExternalIdDetail element under Supplier. The array can hold
    ''' several entries with the same ExternalIdType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class SupplierExternalIdDetail
        
        Private externalIdTypeField As String
        
        Private externalIdField As String
        
        ''' <summary>
        ''' A free string naming the kind of ExternalId. It is not checked against any list.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ExternalIdType() As String
            Get
                Return Me.externalIdTypeField
            End Get
            Set
                Me.externalIdTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored and sent as given. Whether it is unique within its ExternalIdType is not checked
        ''' here.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ExternalId() As String
            Get
                Return Me.externalIdField
            End Get
            Set
                Me.externalIdField = value
            End Set
        End Property
    End Class
    
End Namespace
