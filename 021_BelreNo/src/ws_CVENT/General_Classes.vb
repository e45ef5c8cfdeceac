' Holds event e-mail history, registration, guest, order, discount and payment records as plain
' property bags that an XmlSerializer maps to and from XML in the remote service's schema
' namespace. Each class stores one private backing field per property, and the attribute markup
' sets the XML shape: scalar members become XML attributes named after their property, while array
' members become repeated child elements. Data nests downward from Registration into its
' GuestDetail, OrderDetail and PaymentDetail arrays, and from OrderDetail into DiscountDetail.
' Every date, number and Boolean member except PaymentDetail.TransactionType is paired with an
' XmlIgnore'd Specified flag. The serializer reads that flag before writing the value and sets it
' after reading one. No accessor validates, copies or converts what it stores.
Imports System.Xml.Serialization
Imports System.ComponentModel
Namespace ws_CVENT
    ''' <summary>
    ''' One e-mail record tied to an event, invitee and contact, serialized entirely as XML
    ''' attributes on a single element. Together with Registration it is one of only two classes
    ''' here that inherit CvObject. Any members of CvObject also take part in serialization, which
    ''' the attributes on this class do not show.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")> _
    Public Class [EventEmailHistory]
        Inherits CvObject

        ''' <summary>
        ''' Null string fields are left out of the written XML. An empty string is still written, as
        ''' an attribute with no value, so readers can tell the two cases apart.
        ''' </summary>
        Private eventIdField As String

        Private inviteeIdField As String

        Private contactIdField As String

        Private targetListField As String

        ''' <summary>
        ''' Holds Date's default value until it is assigned or read from XML. A missing attribute
        ''' therefore looks like the earliest representable date unless EmailSentDateSpecified is
        ''' checked.
        ''' </summary>
        Private emailSentDateField As Date

        ''' <summary>
        ''' Backing store for the presence flag of EmailSentDate. It is False on a new instance, so
        ''' a freshly built object writes no sent date even after EmailSentDate is assigned.
        ''' </summary>
        Private emailSentDateFieldSpecified As Boolean

        Private emailStatusField As String

        Private emailTypeField As String

        Private fromEmailAddressField As String

        Private toEmailAddressField As String

        ''' <summary>
        ''' A Boolean cannot be null, so False here means "not viewed" only when
        ''' emailViewedFieldSpecified is True. Otherwise it only means the attribute was absent.
        ''' </summary>
        Private emailViewedField As Boolean

        Private emailViewedFieldSpecified As Boolean

        Private emailBouncedField As Boolean

        Private emailBouncedFieldSpecified As Boolean

        Private lastModifiedDateField As Date

        Private lastModifiedDateFieldSpecified As Boolean

        ''' <summary>
        ''' XmlAttributeAttribute without a name uses the property name, so renaming this property
        ''' also renames the attribute in the XML. A message using the old name would then no longer
        ''' match.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property EventId() As String
            Get
                Return Me.eventIdField
            End Get
            Set
                Me.eventIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property InviteeId() As String
            Get
                Return Me.inviteeIdField
            End Get
            Set
                Me.inviteeIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property ContactId() As String
            Get
                Return Me.contactIdField
            End Get
            Set
                Me.contactIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property TargetList() As String
            Get
                Return Me.targetListField
            End Get
            Set
                Me.targetListField = value
            End Set
        End Property

        ''' <summary>
        ''' The serializer writes Date attributes in xs:dateTime form, so the value's Kind decides
        ''' whether a time-zone offset appears. A Local value carries an offset, while an
        ''' Unspecified one carries none.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property EmailSentDate() As Date
            Get
                Return Me.emailSentDateField
            End Get
            Set
                Me.emailSentDateField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlSerializer treats a Boolean property named after another member plus "Specified" as
        ''' that member's presence switch. Example: with EmailSentDate set to a real date and this
        ''' left False, no EmailSentDate attribute is written. XmlIgnore keeps the flag itself out
        ''' of the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EmailSentDateSpecified() As Boolean
            Get
                Return Me.emailSentDateFieldSpecified
            End Get
            Set
                Me.emailSentDateFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property EmailStatus() As String
            Get
                Return Me.emailStatusField
            End Get
            Set
                Me.emailStatusField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property EmailType() As String
            Get
                Return Me.emailTypeField
            End Get
            Set
                Me.emailTypeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property FromEmailAddress() As String
            Get
                Return Me.fromEmailAddressField
            End Get
            Set
                Me.fromEmailAddressField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property ToEmailAddress() As String
            Get
                Return Me.toEmailAddressField
            End Get
            Set
                Me.toEmailAddressField = value
            End Set
        End Property

        ''' <summary>
        ''' Read from xs:boolean, so an attribute value of "1" or "true" both give True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property EmailViewed() As Boolean
            Get
                Return Me.emailViewedField
            End Get
            Set
                Me.emailViewedField = value
            End Set
        End Property

        ''' <summary>
        ''' Must be set True alongside EmailViewed for the value to be written. After reading, True
        ''' means the attribute was present, whether it said true or false.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EmailViewedSpecified() As Boolean
            Get
                Return Me.emailViewedFieldSpecified
            End Get
            Set
                Me.emailViewedFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Has the same default-False ambiguity as EmailViewed. Check EmailBouncedSpecified before
        ''' treating False as "did not bounce".
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property EmailBounced() As Boolean
            Get
                Return Me.emailBouncedField
            End Get
            Set
                Me.emailBouncedField = value
            End Set
        End Property

        ''' <summary>
        ''' Presence switch for EmailBounced. It follows the same write-only-if-True rule as the
        ''' other Specified flags.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EmailBouncedSpecified() As Boolean
            Get
                Return Me.emailBouncedFieldSpecified
            End Get
            Set
                Me.emailBouncedFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' EventEmailHistory and Registration each declare LastModifiedDate independently. Changing
        ''' one does not affect the other.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property LastModifiedDate() As Date
            Get
                Return Me.lastModifiedDateField
            End Get
            Set
                Me.lastModifiedDateField = value
            End Set
        End Property

        ''' <summary>
        ''' When False on reading, LastModifiedDate keeps Date's default, so comparisons against it
        ''' such as "newer than" give misleading results.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property LastModifiedDateSpecified() As Boolean
            Get
                Return Me.lastModifiedDateFieldSpecified
            End Get
            Set
                Me.lastModifiedDateFieldSpecified = value
            End Set
        End Property

    End Class
    ''' <summary>
    ''' One registrant's record for an event. Scalar facts about the registrant and the event sit in
    ''' attributes, and four arrays hold the nested survey, guest, order and payment details. It
    ''' inherits CvObject, as EventEmailHistory does.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")> _
    Public Class [Registration]
        Inherits CvObject

        ''' <summary>
        ''' Arrays start as Nothing, not as empty arrays. Code that loops over them must handle
        ''' Nothing, which is also what results when the XML has no matching child elements.
        ''' </summary>
        Private eventSurveyDetailField() As EventSurveyDetail

        ''' <summary>
        ''' Each GuestDetail carries its own EventSurveyDetail array, so survey data can appear at
        ''' two levels: on the registration and on each guest.
        ''' </summary>
        Private guestDetailField() As GuestDetail

        ''' <summary>
        ''' Each OrderDetail may carry DiscountDetail entries. Discounts therefore sit one level
        ''' below the registration, not on it directly.
        ''' </summary>
        Private orderDetailField() As OrderDetail

        ''' <summary>
        ''' PaymentDetail entries are not linked to particular OrderDetail items by any field in
        ''' these classes. Any matching between them must be done by the caller.
        ''' </summary>
        Private paymentDetailField() As PaymentDetail

        ''' <summary>
        ''' TargetedListId and TargetedListName are independent strings, and nothing here keeps them
        ''' consistent with each other.
        ''' </summary>
        Private targetedListIdField As String

        Private targetedListNameField As String

        Private inviteeIdField As String

        Private contactIdField As String

        Private sourceIdField As String

        Private firstNameField As String

        Private lastNameField As String

        Private companyField As String

        Private titleField As String

        Private emailAddressField As String

        Private cCEmailAddressField As String

        Private workPhoneField As String

        Private eventIdField As String

        Private eventCodeField As String

        Private eventTitleField As String

        ''' <summary>
        ''' Stored on the registration itself, separate from any event object, so it can differ from
        ''' the event's current start date if either one changes.
        ''' </summary>
        Private eventStartDateField As Date

        ''' <summary>
        ''' Presence flag for EventStartDate. When False, EventStartDate holds Date's default rather
        ''' than a real date.
        ''' </summary>
        Private eventStartDateFieldSpecified As Boolean

        Private statusField As String

        Private groupIdField As String

        ''' <summary>
        ''' The Boolean has no null state, so GroupLeader is meaningful only when
        ''' groupLeaderFieldSpecified is True.
        ''' </summary>
        Private groupLeaderField As Boolean

        Private groupLeaderFieldSpecified As Boolean

        Private internalNoteField As String

        Private invitedByField As String

        Private registrationDateField As Date

        Private registrationDateFieldSpecified As Boolean

        Private cancelledDateField As Date

        Private cancelledDateFieldSpecified As Boolean

        Private originalResponseDateField As Date

        Private originalResponseDateFieldSpecified As Boolean

        Private lastModifiedDateField As Date

        Private lastModifiedDateFieldSpecified As Boolean

        Private modifiedByField As String

        Private responseMethodField As String

        Private confirmationNumberField As String

        Private registrationTypeField As String

        Private registrationTypeCodeField As String

        Private participantField As Boolean

        Private participantFieldSpecified As Boolean

        ''' <summary>
        ''' Stored as Double, so values such as 0.1 are held in binary approximation. Sums over many
        ''' registrations can drift by tiny fractions.
        ''' </summary>
        Private creditField As Double

        Private creditFieldSpecified As Boolean

        Private referenceIdField As String

        ''' <summary>
        ''' XmlElementAttribute with a name on an array flattens it into repeated EventSurveyDetail
        ''' child elements with no wrapper element. The element name stays fixed even if the
        ''' property is renamed.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("EventSurveyDetail")> _
        Public Property EventSurveyDetail() As EventSurveyDetail()
            Get
                Return Me.eventSurveyDetailField
            End Get
            Set
                Me.eventSurveyDetailField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as zero or more GuestDetail child elements. An empty array and Nothing both
        ''' produce no elements, so after a round trip the reader cannot tell them apart.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("GuestDetail")> _
        Public Property GuestDetail() As GuestDetail()
            Get
                Return Me.guestDetailField
            End Get
            Set
                Me.guestDetailField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as repeated OrderDetail child elements. The setter keeps the caller's array
        ''' reference, so later changes to that array are seen through this property.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("OrderDetail")> _
        Public Property OrderDetail() As OrderDetail()
            Get
                Return Me.orderDetailField
            End Get
            Set
                Me.orderDetailField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as repeated PaymentDetail child elements after the OrderDetail elements,
        ''' following the order in which these properties are declared.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("PaymentDetail")> _
        Public Property PaymentDetail() As PaymentDetail()
            Get
                Return Me.paymentDetailField
            End Get
            Set
                Me.paymentDetailField = value
            End Set
        End Property

        ''' <summary>
        ''' Plain string attribute. Its value is passed through as is, with no format check.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property TargetedListId() As String
            Get
                Return Me.targetedListIdField
            End Get
            Set
                Me.targetedListIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property TargetedListName() As String
            Get
                Return Me.targetedListNameField
            End Get
            Set
                Me.targetedListNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property InviteeId() As String
            Get
                Return Me.inviteeIdField
            End Get
            Set
                Me.inviteeIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property ContactId() As String
            Get
                Return Me.contactIdField
            End Get
            Set
                Me.contactIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property SourceId() As String
            Get
                Return Me.sourceIdField
            End Get
            Set
                Me.sourceIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property FirstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Company() As String
            Get
                Return Me.companyField
            End Get
            Set
                Me.companyField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property

        ''' <summary>
        ''' EmailAddress and CCEmailAddress are separate string attributes. Neither is checked for
        ''' address syntax.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property EmailAddress() As String
            Get
                Return Me.emailAddressField
            End Get
            Set
                Me.emailAddressField = value
            End Set
        End Property

        ''' <summary>
        ''' Serialized as an attribute named CCEmailAddress, exactly as the property name is
        ''' spelled.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property CCEmailAddress() As String
            Get
                Return Me.cCEmailAddressField
            End Get
            Set
                Me.cCEmailAddressField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property WorkPhone() As String
            Get
                Return Me.workPhoneField
            End Get
            Set
                Me.workPhoneField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property EventId() As String
            Get
                Return Me.eventIdField
            End Get
            Set
                Me.eventIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property EventCode() As String
            Get
                Return Me.eventCodeField
            End Get
            Set
                Me.eventCodeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property EventTitle() As String
            Get
                Return Me.eventTitleField
            End Get
            Set
                Me.eventTitleField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as an xs:dateTime attribute, and only when EventStartDateSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property EventStartDate() As Date
            Get
                Return Me.eventStartDateField
            End Get
            Set
                Me.eventStartDateField = value
            End Set
        End Property

        ''' <summary>
        ''' Presence switch for EventStartDate. It defaults to False on a new object.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EventStartDateSpecified() As Boolean
            Get
                Return Me.eventStartDateFieldSpecified
            End Get
            Set
                Me.eventStartDateFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property GroupId() As String
            Get
                Return Me.groupIdField
            End Get
            Set
                Me.groupIdField = value
            End Set
        End Property

        ''' <summary>
        ''' Default False. A registration is reported as group leader only when this is True and
        ''' GroupLeaderSpecified is also True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property GroupLeader() As Boolean
            Get
                Return Me.groupLeaderField
            End Get
            Set
                Me.groupLeaderField = value
            End Set
        End Property

        ''' <summary>
        ''' Presence switch for GroupLeader. Leave it False to omit the attribute entirely rather
        ''' than send "false".
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property GroupLeaderSpecified() As Boolean
            Get
                Return Me.groupLeaderFieldSpecified
            End Get
            Set
                Me.groupLeaderFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property InternalNote() As String
            Get
                Return Me.internalNoteField
            End Get
            Set
                Me.internalNoteField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property InvitedBy() As String
            Get
                Return Me.invitedByField
            End Get
            Set
                Me.invitedByField = value
            End Set
        End Property

        ''' <summary>
        ''' Like every Date member here, this keeps Date's default value when absent from the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property RegistrationDate() As Date
            Get
                Return Me.registrationDateField
            End Get
            Set
                Me.registrationDateField = value
            End Set
        End Property

        ''' <summary>
        ''' Check this before using RegistrationDate. False means the attribute was missing, not
        ''' that registration happened at the earliest date.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property RegistrationDateSpecified() As Boolean
            Get
                Return Me.registrationDateFieldSpecified
            End Get
            Set
                Me.registrationDateFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Presence switch logic matters most here: a registration that is not cancelled normally
        ''' arrives with CancelledDateSpecified False.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property CancelledDate() As Date
            Get
                Return Me.cancelledDateField
            End Get
            Set
                Me.cancelledDateField = value
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for CancelledDate. A True value is the only sign in this class that a
        ''' cancellation date was supplied.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CancelledDateSpecified() As Boolean
            Get
                Return Me.cancelledDateFieldSpecified
            End Get
            Set
                Me.cancelledDateFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Stored separately from RegistrationDate. Nothing here enforces any ordering between the
        ''' two dates.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property OriginalResponseDate() As Date
            Get
                Return Me.originalResponseDateField
            End Get
            Set
                Me.originalResponseDateField = value
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for OriginalResponseDate. It follows the same rules as the other date
        ''' flags.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property OriginalResponseDateSpecified() As Boolean
            Get
                Return Me.originalResponseDateFieldSpecified
            End Get
            Set
                Me.originalResponseDateFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Independent of EventEmailHistory.LastModifiedDate even though the name is the same.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property LastModifiedDate() As Date
            Get
                Return Me.lastModifiedDateField
            End Get
            Set
                Me.lastModifiedDateField = value
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for LastModifiedDate. It is False on a new instance.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property LastModifiedDateSpecified() As Boolean
            Get
                Return Me.lastModifiedDateFieldSpecified
            End Get
            Set
                Me.lastModifiedDateFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property ModifiedBy() As String
            Get
                Return Me.modifiedByField
            End Get
            Set
                Me.modifiedByField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property ResponseMethod() As String
            Get
                Return Me.responseMethodField
            End Get
            Set
                Me.responseMethodField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property ConfirmationNumber() As String
            Get
                Return Me.confirmationNumberField
            End Get
            Set
                Me.confirmationNumberField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property RegistrationType() As String
            Get
                Return Me.registrationTypeField
            End Get
            Set
                Me.registrationTypeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property RegistrationTypeCode() As String
            Get
                Return Me.registrationTypeCodeField
            End Get
            Set
                Me.registrationTypeCodeField = value
            End Set
        End Property

        ''' <summary>
        ''' The same attribute name, Participant, appears on Registration, GuestDetail and
        ''' OrderDetail. Each copy is stored and flagged separately.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Participant() As Boolean
            Get
                Return Me.participantField
            End Get
            Set
                Me.participantField = value
            End Set
        End Property

        ''' <summary>
        ''' Presence switch for Participant on the registration level only.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ParticipantSpecified() As Boolean
            Get
                Return Me.participantFieldSpecified
            End Get
            Set
                Me.participantFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written with invariant culture by the serializer, so the decimal separator is always a
        ''' period whatever the thread culture. Example: 12.5 is written as "12.5", never "12,5".
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Credit() As Double
            Get
                Return Me.creditField
            End Get
            Set
                Me.creditField = value
            End Set
        End Property

        ''' <summary>
        ''' Must be True for Credit to be written. A Credit of 0 with this flag False is simply
        ''' omitted.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CreditSpecified() As Boolean
            Get
                Return Me.creditFieldSpecified
            End Get
            Set
                Me.creditFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Last attribute of the class. Passed through as an opaque string.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property ReferenceId() As String
            Get
                Return Me.referenceIdField
            End Get
            Set
                Me.referenceIdField = value
            End Set
        End Property

    End Class
    ''' <summary>
    ''' One guest attached to a registration, with name, contact, address and registration-type
    ''' attributes plus its own survey details. Unlike Registration it does not inherit CvObject.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")> _
    Public Class [GuestDetail]

        ''' <summary>
        ''' Holds the guest's own survey entries, separate from the registration's EventSurveyDetail
        ''' array.
        ''' </summary>
        Private eventSurveyDetailField() As EventSurveyDetail

        Private guestIdField As String

        Private firstNameField As String

        Private middleNameField As String

        Private lastNameField As String

        Private companyField As String

        Private titleField As String

        Private phoneField As String

        Private emailAddressField As String

        Private address1Field As String

        Private address2Field As String

        Private address3Field As String

        Private cityField As String

        Private stateField As String

        Private postalCodeField As String

        Private countryField As String

        Private registrationTypeField As String

        Private registrationTypeCodeField As String

        ''' <summary>
        ''' Same default-False ambiguity as the other Boolean members. It is read together with
        ''' participantFieldSpecified.
        ''' </summary>
        Private participantField As Boolean

        ''' <summary>
        ''' Backing store for ParticipantSpecified. It is False until set or read.
        ''' </summary>
        Private participantFieldSpecified As Boolean

        Private countryCodeField As String

        Private stateCodeField As String

        Private confirmationNumberField As String

        ''' <summary>
        ''' Serialized as repeated EventSurveyDetail child elements nested inside each GuestDetail
        ''' element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("EventSurveyDetail")> _
        Public Property EventSurveyDetail() As EventSurveyDetail()
            Get
                Return Me.eventSurveyDetailField
            End Get
            Set
                Me.eventSurveyDetailField = value
            End Set
        End Property

        ''' <summary>
        ''' Plain string attribute. It is not checked against any other guest for uniqueness.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property GuestId() As String
            Get
                Return Me.guestIdField
            End Get
            Set
                Me.guestIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property FirstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property MiddleName() As String
            Get
                Return Me.middleNameField
            End Get
            Set
                Me.middleNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Company() As String
            Get
                Return Me.companyField
            End Get
            Set
                Me.companyField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Phone() As String
            Get
                Return Me.phoneField
            End Get
            Set
                Me.phoneField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property EmailAddress() As String
            Get
                Return Me.emailAddressField
            End Get
            Set
                Me.emailAddressField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Address1() As String
            Get
                Return Me.address1Field
            End Get
            Set
                Me.address1Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Address2() As String
            Get
                Return Me.address2Field
            End Get
            Set
                Me.address2Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Address3() As String
            Get
                Return Me.address3Field
            End Get
            Set
                Me.address3Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property

        ''' <summary>
        ''' State and StateCode are stored separately. Setting one does not fill in or check the
        ''' other.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property State() As String
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property PostalCode() As String
            Get
                Return Me.postalCodeField
            End Get
            Set
                Me.postalCodeField = value
            End Set
        End Property

        ''' <summary>
        ''' Country and CountryCode are independent strings with no mapping between them here.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Country() As String
            Get
                Return Me.countryField
            End Get
            Set
                Me.countryField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property RegistrationType() As String
            Get
                Return Me.registrationTypeField
            End Get
            Set
                Me.registrationTypeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property RegistrationTypeCode() As String
            Get
                Return Me.registrationTypeCodeField
            End Get
            Set
                Me.registrationTypeCodeField = value
            End Set
        End Property

        ''' <summary>
        ''' Guest-level Participant value. It is written only when ParticipantSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Participant() As Boolean
            Get
                Return Me.participantField
            End Get
            Set
                Me.participantField = value
            End Set
        End Property

        ''' <summary>
        ''' Presence switch for the guest's Participant attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ParticipantSpecified() As Boolean
            Get
                Return Me.participantFieldSpecified
            End Get
            Set
                Me.participantFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written as its own attribute. Its value is never derived from Country.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property CountryCode() As String
            Get
                Return Me.countryCodeField
            End Get
            Set
                Me.countryCodeField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as its own attribute. Its value is never derived from State.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property StateCode() As String
            Get
                Return Me.stateCodeField
            End Get
            Set
                Me.stateCodeField = value
            End Set
        End Property

        ''' <summary>
        ''' A guest carries its own ConfirmationNumber attribute, separate from the one on its
        ''' Registration.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property ConfirmationNumber() As String
            Get
                Return Me.confirmationNumberField
            End Get
            Set
                Me.confirmationNumberField = value
            End Set
        End Property

    End Class
    ''' <summary>
    ''' One line item of an order, with product, quantity, timing, action and money attributes plus
    ''' nested discount entries. It does not inherit CvObject.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")> _
    Public Class [OrderDetail]

        ''' <summary>
        ''' Nothing until assigned or read. XML with no DiscountDetail children leaves it Nothing,
        ''' not an empty array.
        ''' </summary>
        Private discountDetailField() As DiscountDetail

        Private orderDetailItemIdField As String

        Private orderDetailIdField As String

        Private firstNameField As String

        Private lastNameField As String

        Private productIdField As String

        Private productNameField As String

        Private productCodeField As String

        ''' <summary>
        ''' Integer range applies. An XML value outside Int32 or one that is not a whole number
        ''' makes XmlSerializer fail the whole read rather than this field alone.
        ''' </summary>
        Private quantityField As Integer

        ''' <summary>
        ''' Presence flag for Quantity. A Quantity of 0 is only meaningful when this is True.
        ''' </summary>
        Private quantityFieldSpecified As Boolean

        Private productTypeField As String

        Private productDescriptionField As String

        ''' <summary>
        ''' StartTime and EndTime each have their own presence flag. Either can be present without
        ''' the other.
        ''' </summary>
        Private startTimeField As Date

        Private startTimeFieldSpecified As Boolean

        ''' <summary>
        ''' No check keeps EndTime after StartTime.
        ''' </summary>
        Private endTimeField As Date

        Private endTimeFieldSpecified As Boolean

        Private actionField As String

        Private actionDateField As Date

        Private actionDateFieldSpecified As Boolean

        ''' <summary>
        ''' Amount, AmountPaid and AmountDue are stored independently. Nothing here enforces Amount
        ''' = AmountPaid + AmountDue. Example: 100, 40 and 70 would be held and written as they are.
        ''' </summary>
        Private amountField As Double

        Private amountFieldSpecified As Boolean

        Private amountPaidField As Double

        Private amountPaidFieldSpecified As Boolean

        Private amountDueField As Double

        Private amountDueFieldSpecified As Boolean

        Private orderNumberField As String

        Private participantField As Boolean

        Private participantFieldSpecified As Boolean

        ''' <summary>
        ''' Serialized as repeated DiscountDetail child elements inside each OrderDetail element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DiscountDetail")> _
        Public Property DiscountDetail() As DiscountDetail()
            Get
                Return Me.discountDetailField
            End Get
            Set
                Me.discountDetailField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property OrderDetailItemId() As String
            Get
                Return Me.orderDetailItemIdField
            End Get
            Set
                Me.orderDetailItemIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property OrderDetailId() As String
            Get
                Return Me.orderDetailIdField
            End Get
            Set
                Me.orderDetailIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property FirstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property ProductId() As String
            Get
                Return Me.productIdField
            End Get
            Set
                Me.productIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property ProductName() As String
            Get
                Return Me.productNameField
            End Get
            Set
                Me.productNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property ProductCode() As String
            Get
                Return Me.productCodeField
            End Get
            Set
                Me.productCodeField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as an integer attribute only when QuantitySpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Quantity() As Integer
            Get
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
            End Set
        End Property

        ''' <summary>
        ''' Presence switch for Quantity. It defaults to False.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property QuantitySpecified() As Boolean
            Get
                Return Me.quantityFieldSpecified
            End Get
            Set
                Me.quantityFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property ProductType() As String
            Get
                Return Me.productTypeField
            End Get
            Set
                Me.productTypeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property ProductDescription() As String
            Get
                Return Me.productDescriptionField
            End Get
            Set
                Me.productDescriptionField = value
            End Set
        End Property

        ''' <summary>
        ''' Written in xs:dateTime form when StartTimeSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property StartTime() As Date
            Get
                Return Me.startTimeField
            End Get
            Set
                Me.startTimeField = value
            End Set
        End Property

        ''' <summary>
        ''' Presence switch for StartTime.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property StartTimeSpecified() As Boolean
            Get
                Return Me.startTimeFieldSpecified
            End Get
            Set
                Me.startTimeFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written in xs:dateTime form when EndTimeSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property EndTime() As Date
            Get
                Return Me.endTimeField
            End Get
            Set
                Me.endTimeField = value
            End Set
        End Property

        ''' <summary>
        ''' Presence switch for EndTime.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EndTimeSpecified() As Boolean
            Get
                Return Me.endTimeFieldSpecified
            End Get
            Set
                Me.endTimeFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Free string attribute. Its values are not restricted by this class.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Action() As String
            Get
                Return Me.actionField
            End Get
            Set
                Me.actionField = value
            End Set
        End Property

        ''' <summary>
        ''' Pairs with Action but is flagged separately. An Action can arrive without an ActionDate.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property ActionDate() As Date
            Get
                Return Me.actionDateField
            End Get
            Set
                Me.actionDateField = value
            End Set
        End Property

        ''' <summary>
        ''' Presence switch for ActionDate.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ActionDateSpecified() As Boolean
            Get
                Return Me.actionDateFieldSpecified
            End Get
            Set
                Me.actionDateFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Double amount, written with invariant-culture formatting when AmountSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Amount() As Double
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property

        ''' <summary>
        ''' Presence switch for Amount. Without it, a zero-priced item and a missing price both read
        ''' back as 0.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property AmountSpecified() As Boolean
            Get
                Return Me.amountFieldSpecified
            End Get
            Set
                Me.amountFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Stored as Double, unlike DiscountDetail's Decimal values. Mixing the two in arithmetic
        ''' widens Decimal to Double and gives up Decimal's exact cents.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property AmountPaid() As Double
            Get
                Return Me.amountPaidField
            End Get
            Set
                Me.amountPaidField = value
            End Set
        End Property

        ''' <summary>
        ''' Presence switch for AmountPaid.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property AmountPaidSpecified() As Boolean
            Get
                Return Me.amountPaidFieldSpecified
            End Get
            Set
                Me.amountPaidFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Never computed from Amount and AmountPaid. It holds only what was set or read.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property AmountDue() As Double
            Get
                Return Me.amountDueField
            End Get
            Set
                Me.amountDueField = value
            End Set
        End Property

        ''' <summary>
        ''' Presence switch for AmountDue.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property AmountDueSpecified() As Boolean
            Get
                Return Me.amountDueFieldSpecified
            End Get
            Set
                Me.amountDueFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property OrderNumber() As String
            Get
                Return Me.orderNumberField
            End Get
            Set
                Me.orderNumberField = value
            End Set
        End Property

        ''' <summary>
        ''' Item-level Participant value, stored separately from the registration and guest copies.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Participant() As Boolean
            Get
                Return Me.participantField
            End Get
            Set
                Me.participantField = value
            End Set
        End Property

        ''' <summary>
        ''' Presence switch for the item's Participant attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ParticipantSpecified() As Boolean
            Get
                Return Me.participantFieldSpecified
            End Get
            Set
                Me.participantFieldSpecified = value
            End Set
        End Property

    End Class
    ''' <summary>
    ''' One discount applied to an order line, serialized as attributes on a DiscountDetail element.
    ''' Its numeric members use Decimal.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")> _
    Public Class [DiscountDetail]

        Private discountDetailIdField As String

        Private discountCodeField As String

        Private discountNameField As String

        Private discountTypeField As String

        ''' <summary>
        ''' Decimal keeps base-ten values exactly. Example: 0.1 + 0.2 equals 0.3 here, which it does
        ''' not in the Double amounts of OrderDetail.
        ''' </summary>
        Private discountValueField As Decimal

        ''' <summary>
        ''' Presence flag for DiscountValue. It is False on a new instance.
        ''' </summary>
        Private discountValueFieldSpecified As Boolean

        ''' <summary>
        ''' Kept separately from DiscountValue. This class does not derive one from the other or
        ''' from DiscountType.
        ''' </summary>
        Private discountAmountField As Decimal

        Private discountAmountFieldSpecified As Boolean

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property DiscountDetailId() As String
            Get
                Return Me.discountDetailIdField
            End Get
            Set
                Me.discountDetailIdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property DiscountCode() As String
            Get
                Return Me.discountCodeField
            End Get
            Set
                Me.discountCodeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property DiscountName() As String
            Get
                Return Me.discountNameField
            End Get
            Set
                Me.discountNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property DiscountType() As String
            Get
                Return Me.discountTypeField
            End Get
            Set
                Me.discountTypeField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as an xs:decimal attribute only when DiscountValueSpecified is True. An XML
        ''' value too large for Decimal fails the read.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property DiscountValue() As Decimal
            Get
                Return Me.discountValueField
            End Get
            Set
                Me.discountValueField = value
            End Set
        End Property

        ''' <summary>
        ''' Presence switch for DiscountValue.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property DiscountValueSpecified() As Boolean
            Get
                Return Me.discountValueFieldSpecified
            End Get
            Set
                Me.discountValueFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written only when DiscountAmountSpecified is True. A discount of 0 is otherwise
        ''' indistinguishable from a missing one.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property DiscountAmount() As Decimal
            Get
                Return Me.discountAmountField
            End Get
            Set
                Me.discountAmountField = value
            End Set
        End Property

        ''' <summary>
        ''' Presence switch for DiscountAmount.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property DiscountAmountSpecified() As Boolean
            Get
                Return Me.discountAmountFieldSpecified
            End Get
            Set
                Me.discountAmountFieldSpecified = value
            End Set
        End Property

    End Class
    ''' <summary>
    ''' One payment transaction on a registration, serialized as attributes on a PaymentDetail
    ''' element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")> _
    Public Class [PaymentDetail]

        Private transactionIdField As String

        ''' <summary>
        ''' Holds Date's default until set or read. Check transactionDateFieldSpecified before
        ''' trusting it.
        ''' </summary>
        Private transactionDateField As Date

        ''' <summary>
        ''' Backing store for TransactionDateSpecified.
        ''' </summary>
        Private transactionDateFieldSpecified As Boolean

        Private paymentTypeField As String

        Private referenceNumberField As String

        ''' <summary>
        ''' The only non-string member in these classes without a Specified companion, so its
        ''' presence cannot be switched off by a flag as Amount's can.
        ''' </summary>
        Private transactionTypeField As TransactionType

        ''' <summary>
        ''' Double amount, written only when amountFieldSpecified is True.
        ''' </summary>
        Private amountField As Double

        Private amountFieldSpecified As Boolean

        Private transactionNumberField As String

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property TransactionId() As String
            Get
                Return Me.transactionIdField
            End Get
            Set
                Me.transactionIdField = value
            End Set
        End Property

        ''' <summary>
        ''' Written in xs:dateTime form when TransactionDateSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property TransactionDate() As Date
            Get
                Return Me.transactionDateField
            End Get
            Set
                Me.transactionDateField = value
            End Set
        End Property

        ''' <summary>
        ''' Presence switch for TransactionDate.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TransactionDateSpecified() As Boolean
            Get
                Return Me.transactionDateFieldSpecified
            End Get
            Set
                Me.transactionDateFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property PaymentType() As String
            Get
                Return Me.paymentTypeField
            End Get
            Set
                Me.paymentTypeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property ReferenceNumber() As String
            Get
                Return Me.referenceNumberField
            End Get
            Set
                Me.referenceNumberField = value
            End Set
        End Property

        ''' <summary>
        ''' Property and type share the name TransactionType. The As clause still refers to the
        ''' type, and the attribute is written under the property name.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property TransactionType() As TransactionType
            Get
                Return Me.transactionTypeField
            End Get
            Set
                Me.transactionTypeField = value
            End Set
        End Property

        ''' <summary>
        ''' Stored as Double, so totals built from many payments inherit binary rounding.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Amount() As Double
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property

        ''' <summary>
        ''' Presence switch for Amount. Leave it False to omit the amount rather than send 0.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property AmountSpecified() As Boolean
            Get
                Return Me.amountFieldSpecified
            End Get
            Set
                Me.amountFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Held separately from TransactionId and ReferenceNumber. No field here ties the three
        ''' together.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property TransactionNumber() As String
            Get
                Return Me.transactionNumberField
            End Get
            Set
                Me.transactionNumberField = value
            End Set
        End Property

    End Class

End Namespace
