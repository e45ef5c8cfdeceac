' Holds data for XML web-service messages: a Contact record with many optional fields, a small
' group-membership record, and several result records that each carry an Errors list, an Id, a
' ReferenceId and a Success flag. XmlSerializer reads and writes them. It turns each non-ignored
' scalar property into an XML attribute named exactly after the property, and each array into
' child elements in declaration order. Boolean, Date and PrimaryAddressType values cannot be
' Nothing, so each is paired with an XmlIgnore'd Specified flag: the attribute is written only
' while the flag is True, and reading the attribute sets the flag. Callers must set a value and
' its flag together before sending, and check the flag before trusting a value read back.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ws_CVENT
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class Contact
        Inherits CvObject
        
        ''' <summary>
        ''' Contact inherits CvObject, and XmlSerializer writes any members the base class declares
        ''' ahead of the ones here. Within Contact only the three detail arrays become child
        ''' elements, in the order CustomFieldDetail, ContactGroupDetail, DistributionListDetail,
        ''' following their property declarations. Every other non-ignored property is an attribute
        ''' on the Contact element itself. Moving attribute properties around has no effect on the
        ''' XML, but moving these three arrays does.
        ''' </summary>
        Private customFieldDetailField() As CustomFieldDetail
        
        ''' <summary>
        ''' Backs ContactGroupDetail; each entry is one ContactGroupDetail record, as declared
        ''' further down, holding a group name and a group id.
        ''' </summary>
        Private contactGroupDetailField() As ContactGroupDetail
        
        ''' <summary>
        ''' Backs DistributionListDetail, the last of the three child-element lists, so its elements
        ''' always follow any ContactGroupDetail elements in written XML.
        ''' </summary>
        Private distributionListDetailField() As DistributionListDetail
        
        ''' <summary>
        ''' String fields like this one start as Nothing, and a Nothing attribute is simply not
        ''' written, so on a fresh Contact every string attribute stays absent until a caller
        ''' assigns it.
        ''' </summary>
        Private sourceIdField As String
        
        Private firstNameField As String
        
        Private lastNameField As String
        
        Private emailAddressField As String
        
        Private cCEmailAddressField As String
        
        ''' <summary>
        ''' Starts True to agree with DefaultValue(true) on Active. When a response lacks the Active
        ''' attribute, the serializer leaves this initial value alone, so a missing attribute reads
        ''' back as True rather than the Boolean default of False.
        ''' </summary>
        Private activeField As Boolean = true
        
        Private companyField As String
        
        Private titleField As String
        
        Private contactTypeField As String
        
        Private contactTypeCodeField As String
        
        Private salutationField As String
        
        Private nicknameField As String
        
        Private middleNameField As String
        
        Private designationField As String
        
        ''' <summary>
        ''' No default value is declared for ExcludedFromEmail, so whether it is written depends
        ''' entirely on excludedFromEmailFieldSpecified. While that flag is False, the value here is
        ''' ignored on output, even when it is True.
        ''' </summary>
        Private excludedFromEmailField As Boolean
        
        ''' <summary>
        ''' Set to True by the serializer when an incoming Contact carries ExcludedFromEmail. If the
        ''' attribute is absent, this stays False and excludedFromEmailField holds only the Boolean
        ''' default, not a statement from the sender.
        ''' </summary>
        Private excludedFromEmailFieldSpecified As Boolean
        
        Private lastOptOutByField As String
        
        ''' <summary>
        ''' Date attributes are written as xs:dateTime text. When the attribute is missing on input,
        ''' this field keeps Date.MinValue, and only lastOptOutDateFieldSpecified distinguishes that
        ''' from a real value.
        ''' </summary>
        Private lastOptOutDateField As Date
        
        Private lastOptOutDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' CreatedDate, and below it LastModifiedDate and LogDate, repeat the Date-plus-flag
        ''' pattern; all three read back as Date.MinValue with their flag False when the sender
        ''' omits them.
        ''' </summary>
        Private createdDateField As Date
        
        Private createdDateFieldSpecified As Boolean
        
        Private createdByField As String
        
        Private lastModifiedDateField As Date
        
        Private lastModifiedDateFieldSpecified As Boolean
        
        Private lastModifiedByField As String
        
        ''' <summary>
        ''' A free-form string, not an enum, so any status text round-trips unchanged and no set of
        ''' allowed values is enforced here.
        ''' </summary>
        Private emailAddressStatusField As String
        
        Private logDateField As Date
        
        Private logDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' LogReason and LogResponse are plain strings beside LogDate; unlike LogDate they need no
        ''' flag, because Nothing already means the attribute is absent.
        ''' </summary>
        Private logReasonField As String
        
        Private logResponseField As String
        
        ''' <summary>
        ''' Stores the primary address choice. Like the Boolean and Date fields, it is written only
        ''' when primaryAddressTypeFieldSpecified is True, so assigning PrimaryAddressType alone
        ''' changes nothing in the outgoing XML.
        ''' </summary>
        Private primaryAddressTypeField As PrimaryAddressType
        
        Private primaryAddressTypeFieldSpecified As Boolean
        
        ''' <summary>
        ''' The home address is a flat run of string attributes (three lines, city, state name and
        ''' code, postal code, country name and code, phone, fax) rather than a nested element. Each
        ''' Nothing entry is omitted independently, so a partial address is sent exactly as filled
        ''' in.
        ''' </summary>
        Private homeAddress1Field As String
        
        Private homeAddress2Field As String
        
        Private homeAddress3Field As String
        
        Private homeCityField As String
        
        Private homeStateField As String
        
        Private homeStateCodeField As String
        
        Private homePostalCodeField As String
        
        Private homeCountryField As String
        
        Private homeCountryCodeField As String
        
        Private homePhoneField As String
        
        Private homeFaxField As String
        
        ''' <summary>
        ''' The work fields mirror the home fields one for one. State and country names and codes
        ''' are separate attributes, and nothing in this class derives one from the other or checks
        ''' that they agree.
        ''' </summary>
        Private workAddress1Field As String
        
        Private workAddress2Field As String
        
        Private workAddress3Field As String
        
        Private workCityField As String
        
        Private workStateField As String
        
        Private workStateCodeField As String
        
        Private workPostalCodeField As String
        
        Private workCountryField As String
        
        Private workCountryCodeField As String
        
        Private workPhoneField As String
        
        Private workFaxField As String
        
        ''' <summary>
        ''' MobilePhone, Pager and SMTPCode belong to the contact as a whole rather than to the home
        ''' or work set; all three are plain optional strings.
        ''' </summary>
        Private mobilePhoneField As String
        
        Private pagerField As String
        
        Private sMTPCodeField As String
        
        ''' <summary>
        ''' JoinDate, ExpirationDate and LastRenewalDate each use the Date-plus-flag pattern. This
        ''' class never compares them, so an ExpirationDate earlier than JoinDate passes through
        ''' unchanged.
        ''' </summary>
        Private joinDateField As Date
        
        Private joinDateFieldSpecified As Boolean
        
        Private expirationDateField As Date
        
        Private expirationDateFieldSpecified As Boolean
        
        Private lastRenewalDateField As Date
        
        Private lastRenewalDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' The three social profile links are plain strings, not Uri values, so text of any form is
        ''' stored and sent without parsing.
        ''' </summary>
        Private facebookURLField As String
        
        Private twitterURLField As String
        
        Private linkedInURLField As String
        
        Private genderField As String
        
        ''' <summary>
        ''' A Date, so it is written as a full xs:dateTime including time of day. The offset text
        ''' depends on the value's Kind: none for Unspecified, Z for Utc, and the local offset for
        ''' Local.
        ''' </summary>
        Private dateOfBirthField As Date
        
        Private dateOfBirthFieldSpecified As Boolean
        
        ''' <summary>
        ''' Identity numbers are kept as strings, so leading zeros and separators survive a round
        ''' trip; nothing here formats or validates them.
        ''' </summary>
        Private socialSecurityNumberField As String
        
        Private nationalIdentificationNumberField As String
        
        Private passportNumberField As String
        
        Private passportCountryField As String
        
        Private passportCountryCodeField As String
        
        ''' <summary>
        ''' ActivityId and ParentContactId are bare string identifiers; no lookup or existence check
        ''' is made when they are set.
        ''' </summary>
        Private activityIdField As String
        
        Private parentContactIdField As String
        
        ''' <summary>
        ''' OptedIn is independent of ExcludedFromEmail and has its own Specified flag. Nothing here
        ''' keeps the two consistent, so a caller may send both, either or neither.
        ''' </summary>
        Private optedInField As Boolean
        
        Private optedInFieldSpecified As Boolean
        
        ''' <summary>
        ''' Like the social links, a plain string with no URI parsing.
        ''' </summary>
        Private imageURLField As String
        
        ''' <summary>
        ''' XmlElement rather than XmlArray makes each item a CustomFieldDetail child placed
        ''' directly inside Contact, with no wrapper element. A Nothing array and an empty array
        ''' both produce no elements, so on input callers should treat Nothing and an empty array
        ''' the same.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("CustomFieldDetail")>  _
        Public Property CustomFieldDetail() As CustomFieldDetail()
            Get
                ' Returns the stored array reference, not a copy, so changing its items changes
                ' this Contact.
                Return Me.customFieldDetailField
            End Get
            Set
                ' Keeps the caller's array as given, so later changes the caller makes to that
                ' array show up here.
                Me.customFieldDetailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same unwrapped layout; these elements follow all CustomFieldDetail elements because this
        ''' property is declared second.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ContactGroupDetail")>  _
        Public Property ContactGroupDetail() As ContactGroupDetail()
            Get
                Return Me.contactGroupDetailField
            End Get
            Set
                Me.contactGroupDetailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written last among the child elements; when all three arrays are Nothing, Contact has no
        ''' child elements at all.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DistributionListDetail")>  _
        Public Property DistributionListDetail() As DistributionListDetail()
            Get
                Return Me.distributionListDetailField
            End Get
            Set
                Me.distributionListDetailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An XmlAttribute with no name argument takes the property name, so this one is written as
        ''' SourceId. Renaming any such property renames the attribute on the wire.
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
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Email addresses are held as given; nothing checks their form or that EmailAddress and
        ''' CCEmailAddress differ.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EmailAddress() As String
            Get
                Return Me.emailAddressField
            End Get
            Set
                Me.emailAddressField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CCEmailAddress() As String
            Get
                Return Me.cCEmailAddressField
            End Get
            Set
                Me.cCEmailAddressField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DefaultValue(true) makes the serializer skip the attribute whenever Active is True, so
        ''' only False is ever written. Example: a new Contact, with activeField True, sends no
        ''' Active attribute; after Active = False the element carries Active="false".
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(true)>  _
        Public Property Active() As Boolean
            Get
                Return Me.activeField
            End Get
            Set
                Me.activeField = value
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
        Public Property Title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property
        
        ''' <summary>
        ''' ContactType and ContactTypeCode are two separate strings; setting one does not fill in
        ''' the other.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ContactType() As String
            Get
                Return Me.contactTypeField
            End Get
            Set
                Me.contactTypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ContactTypeCode() As String
            Get
                Return Me.contactTypeCodeField
            End Get
            Set
                Me.contactTypeCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Salutation() As String
            Get
                Return Me.salutationField
            End Get
            Set
                Me.salutationField = value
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
        Public Property MiddleName() As String
            Get
                Return Me.middleNameField
            End Get
            Set
                Me.middleNameField = value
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
        ''' Example: ExcludedFromEmail = True on its own sends nothing; the attribute appears as
        ''' "true" only once ExcludedFromEmailSpecified is also True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ExcludedFromEmail() As Boolean
            Get
                Return Me.excludedFromEmailField
            End Get
            Set
                Me.excludedFromEmailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML. The serializer pairs it with ExcludedFromEmail
        ''' through the name pattern property name plus Specified, so renaming either side makes the
        ''' serializer write the value every time.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ExcludedFromEmailSpecified() As Boolean
            Get
                Return Me.excludedFromEmailFieldSpecified
            End Get
            Set
                Me.excludedFromEmailFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property LastOptOutBy() As String
            Get
                Return Me.lastOptOutByField
            End Get
            Set
                Me.lastOptOutByField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property LastOptOutDate() As Date
            Get
                Return Me.lastOptOutDateField
            End Get
            Set
                Me.lastOptOutDateField = value
            End Set
        End Property
        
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
        ''' On a Contact read back, CreatedDate means something only when CreatedDateSpecified is
        ''' True; otherwise it holds Date.MinValue.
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
        ''' Also needed on output: a CreatedDate assigned without setting this flag to True is never
        ''' sent.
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
        
        ''' <summary>
        ''' CreatedBy, like LastModifiedBy and LastOptOutBy, needs no flag because a Nothing string
        ''' already leaves the attribute out.
        ''' </summary>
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
        ''' Same pattern as CreatedDate; comparing two LastModifiedDate values only makes sense when
        ''' both Specified flags are True.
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
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EmailAddressStatus() As String
            Get
                Return Me.emailAddressStatusField
            End Get
            Set
                Me.emailAddressStatusField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property LogDate() As Date
            Get
                Return Me.logDateField
            End Get
            Set
                Me.logDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LogDateSpecified() As Boolean
            Get
                Return Me.logDateFieldSpecified
            End Get
            Set
                Me.logDateFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property LogReason() As String
            Get
                Return Me.logReasonField
            End Get
            Set
                Me.logReasonField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property LogResponse() As String
            Get
                Return Me.logResponseField
            End Get
            Set
                Me.logResponseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Assigning a value here does not set PrimaryAddressTypeSpecified, and both must be set
        ''' for the attribute to be sent. On input, the flag tells whether the value came from the
        ''' sender or is just the type's default.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property PrimaryAddressType() As PrimaryAddressType
            Get
                Return Me.primaryAddressTypeField
            End Get
            Set
                Me.primaryAddressTypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PrimaryAddressTypeSpecified() As Boolean
            Get
                Return Me.primaryAddressTypeFieldSpecified
            End Get
            Set
                Me.primaryAddressTypeFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' HomeAddress1 to HomeAddress3 are separate attributes, so the caller splits a multi-line
        ''' address; no joining or splitting happens here.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property HomeAddress1() As String
            Get
                Return Me.homeAddress1Field
            End Get
            Set
                Me.homeAddress1Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property HomeAddress2() As String
            Get
                Return Me.homeAddress2Field
            End Get
            Set
                Me.homeAddress2Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property HomeAddress3() As String
            Get
                Return Me.homeAddress3Field
            End Get
            Set
                Me.homeAddress3Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property HomeCity() As String
            Get
                Return Me.homeCityField
            End Get
            Set
                Me.homeCityField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property HomeState() As String
            Get
                Return Me.homeStateField
            End Get
            Set
                Me.homeStateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property HomeStateCode() As String
            Get
                Return Me.homeStateCodeField
            End Get
            Set
                Me.homeStateCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property HomePostalCode() As String
            Get
                Return Me.homePostalCodeField
            End Get
            Set
                Me.homePostalCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property HomeCountry() As String
            Get
                Return Me.homeCountryField
            End Get
            Set
                Me.homeCountryField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property HomeCountryCode() As String
            Get
                Return Me.homeCountryCodeField
            End Get
            Set
                Me.homeCountryCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property HomePhone() As String
            Get
                Return Me.homePhoneField
            End Get
            Set
                Me.homePhoneField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property HomeFax() As String
            Get
                Return Me.homeFaxField
            End Get
            Set
                Me.homeFaxField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The work address properties repeat the home ones and differ only in the field each one
        ''' reads and writes.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property WorkAddress1() As String
            Get
                Return Me.workAddress1Field
            End Get
            Set
                Me.workAddress1Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property WorkAddress2() As String
            Get
                Return Me.workAddress2Field
            End Get
            Set
                Me.workAddress2Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property WorkAddress3() As String
            Get
                Return Me.workAddress3Field
            End Get
            Set
                Me.workAddress3Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property WorkCity() As String
            Get
                Return Me.workCityField
            End Get
            Set
                Me.workCityField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property WorkState() As String
            Get
                Return Me.workStateField
            End Get
            Set
                Me.workStateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property WorkStateCode() As String
            Get
                Return Me.workStateCodeField
            End Get
            Set
                Me.workStateCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property WorkPostalCode() As String
            Get
                Return Me.workPostalCodeField
            End Get
            Set
                Me.workPostalCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property WorkCountry() As String
            Get
                Return Me.workCountryField
            End Get
            Set
                Me.workCountryField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property WorkCountryCode() As String
            Get
                Return Me.workCountryCodeField
            End Get
            Set
                Me.workCountryCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property WorkPhone() As String
            Get
                Return Me.workPhoneField
            End Get
            Set
                Me.workPhoneField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property WorkFax() As String
            Get
                Return Me.workFaxField
            End Get
            Set
                Me.workFaxField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property MobilePhone() As String
            Get
                Return Me.mobilePhoneField
            End Get
            Set
                Me.mobilePhoneField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Pager() As String
            Get
                Return Me.pagerField
            End Get
            Set
                Me.pagerField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Held and sent as given; nothing here interprets the text.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SMTPCode() As String
            Get
                Return Me.sMTPCodeField
            End Get
            Set
                Me.sMTPCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' JoinDate is written only when JoinDateSpecified is True; the same holds for
        ''' ExpirationDate and LastRenewalDate below.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property JoinDate() As Date
            Get
                Return Me.joinDateField
            End Get
            Set
                Me.joinDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property JoinDateSpecified() As Boolean
            Get
                Return Me.joinDateFieldSpecified
            End Get
            Set
                Me.joinDateFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ExpirationDate() As Date
            Get
                Return Me.expirationDateField
            End Get
            Set
                Me.expirationDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ExpirationDateSpecified() As Boolean
            Get
                Return Me.expirationDateFieldSpecified
            End Get
            Set
                Me.expirationDateFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property LastRenewalDate() As Date
            Get
                Return Me.lastRenewalDateField
            End Get
            Set
                Me.lastRenewalDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LastRenewalDateSpecified() As Boolean
            Get
                Return Me.lastRenewalDateFieldSpecified
            End Get
            Set
                Me.lastRenewalDateFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property FacebookURL() As String
            Get
                Return Me.facebookURLField
            End Get
            Set
                Me.facebookURLField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property TwitterURL() As String
            Get
                Return Me.twitterURLField
            End Get
            Set
                Me.twitterURLField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property LinkedInURL() As String
            Get
                Return Me.linkedInURLField
            End Get
            Set
                Me.linkedInURLField = value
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
        ''' Because the value is a Date with a time part, a birth date taken from a local DateTime
        ''' may carry a local offset in the XML.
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
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DateOfBirthSpecified() As Boolean
            Get
                Return Me.dateOfBirthFieldSpecified
            End Get
            Set
                Me.dateOfBirthFieldSpecified = value
            End Set
        End Property
        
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
        Public Property PassportCountryCode() As String
            Get
                Return Me.passportCountryCodeField
            End Get
            Set
                Me.passportCountryCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ActivityId() As String
            Get
                Return Me.activityIdField
            End Get
            Set
                Me.activityIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ParentContactId() As String
            Get
                Return Me.parentContactIdField
            End Get
            Set
                Me.parentContactIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: with OptedIn = True and OptedInSpecified False, nothing about opting in is
        ''' sent; with both True the element carries OptedIn="true".
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property OptedIn() As Boolean
            Get
                Return Me.optedInField
            End Get
            Set
                Me.optedInField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property OptedInSpecified() As Boolean
            Get
                Return Me.optedInFieldSpecified
            End Get
            Set
                Me.optedInFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ImageURL() As String
            Get
                Return Me.imageURLField
            End Get
            Set
                Me.imageURLField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class ContactGroupDetail
        
        ''' <summary>
        ''' ContactGroupDetail has only two string attributes and no child elements, so property
        ''' order here has no effect on its XML; each attribute is omitted when Nothing.
        ''' </summary>
        Private groupNameField As String
        
        Private groupIdField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property GroupName() As String
            Get
                Return Me.groupNameField
            End Get
            Set
                Me.groupNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' GroupId and GroupName are independent; nothing here requires either one or ties the name
        ''' to the id.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property GroupId() As String
            Get
                Return Me.groupIdField
            End Get
            Set
                Me.groupIdField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class SimpleEventRegistrationResult
        
        ''' <summary>
        ''' The result has one child element, the Errors wrapper, and three attributes: Id,
        ''' ReferenceId and Success. To read a result, check SuccessSpecified and Success together,
        ''' then Errors, which stays Nothing when the wrapper is absent.
        ''' </summary>
        Private errorsField() As [Error]
        
        Private idField As String
        
        Private referenceIdField As String
        
        Private successField As Boolean
        
        Private successFieldSpecified As Boolean
        
        ''' <summary>
        ''' XmlArrayItem without XmlElement keeps the array wrapped: one Errors element holds one
        ''' child per item, each named after the Error type's XML name. IsNullable false means
        ''' Nothing items are left out instead of being written as nil elements, and a Nothing array
        ''' omits the wrapper altogether.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Errors() As [Error]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Id and ReferenceId are independent attributes, and either can be Nothing, so callers
        ''' should check each before using it.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ReferenceId() As String
            Get
                Return Me.referenceIdField
            End Get
            Set
                Me.referenceIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: a response element with no Success attribute leaves Success False and
        ''' SuccessSpecified False, so code that tests only Success treats it as a failure whether
        ''' or not it was one.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set by the serializer when Success is present in the response; when sending, Success is
        ''' written only if this is True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class CheckInResult
        
        ''' <summary>
        ''' Matches SimpleEventRegistrationResult field for field, yet it is a separate class whose
        ''' XML type name comes from its own class name. The two cannot stand in for each other in
        ''' serialization or assignment.
        ''' </summary>
        Private errorsField() As [Error]
        
        Private idField As String
        
        Private referenceIdField As String
        
        Private successField As Boolean
        
        Private successFieldSpecified As Boolean
        
        ''' <summary>
        ''' Same wrapped Errors layout: one Errors element with an item per Error, and Nothing items
        ''' are skipped.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Errors() As [Error]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ReferenceId() As String
            Get
                Return Me.referenceIdField
            End Get
            Set
                Me.referenceIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' As in the other results, a False here means something only when SuccessSpecified is
        ''' True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class TransferInviteeResult
        
        ''' <summary>
        ''' XmlSerializer writes and expects child elements in property declaration order, so
        ''' BelbenixDetail elements come before the Errors wrapper. Reordering these properties
        ''' changes the element sequence the service sees. Attribute order does not matter.
        ''' </summary>
        Private belbenixDetailField() As BelbenixDetail
        
        Private errorsField() As [Error]
        
        ''' <summary>
        ''' Id, Success and ReferenceId are attributes on the result element. Both the details and
        ''' the errors can be present in one response, and each list is Nothing when its elements
        ''' are absent.
        ''' </summary>
        Private idField As String
        
        Private successField As Boolean
        
        Private successFieldSpecified As Boolean
        
        Private referenceIdField As String
        
        ''' <summary>
        ''' Bare repeated BelbenixDetail elements, unlike the wrapped Errors list below. Treat
        ''' Nothing as no details.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("BelbenixDetail")>  _
        Public Property BelbenixDetail() As BelbenixDetail()
            Get
                Return Me.belbenixDetailField
            End Get
            Set
                Me.belbenixDetailField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Errors() As [Error]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read together with SuccessSpecified; an absent attribute leaves both False.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ReferenceId() As String
            Get
                Return Me.referenceIdField
            End Get
            Set
                Me.referenceIdField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class DeleteBudgetItemResult
        
        ''' <summary>
        ''' Has the same attributes and wrapped Errors list as the other plain result classes, with
        ''' nothing beyond Id, ReferenceId and Success.
        ''' </summary>
        Private errorsField() As [Error]
        
        Private idField As String
        
        Private referenceIdField As String
        
        Private successField As Boolean
        
        Private successFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Errors() As [Error]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ReferenceId() As String
            Get
                Return Me.referenceIdField
            End Get
            Set
                Me.referenceIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class CreateBudgetItemResult
        
        ''' <summary>
        ''' CreateBudgetItemResult adds a second Boolean, NewBudgetItem, with its own flag; the two
        ''' Booleans follow the Specified rule independently.
        ''' </summary>
        Private errorsField() As [Error]
        
        Private idField As String
        
        Private referenceIdField As String
        
        Private successField As Boolean
        
        Private successFieldSpecified As Boolean
        
        ''' <summary>
        ''' Example: NewBudgetItem False with NewBudgetItemSpecified True is a stated false from the
        ''' sender; with the flag False, the same False is only the field default and says nothing.
        ''' </summary>
        Private newBudgetItemField As Boolean
        
        Private newBudgetItemFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Errors() As [Error]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ReferenceId() As String
            Get
                Return Me.referenceIdField
            End Get
            Set
                Me.referenceIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like Success, written only when NewBudgetItemSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property NewBudgetItem() As Boolean
            Get
                Return Me.newBudgetItemField
            End Get
            Set
                Me.newBudgetItemField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NewBudgetItemSpecified() As Boolean
            Get
                Return Me.newBudgetItemFieldSpecified
            End Get
            Set
                Me.newBudgetItemFieldSpecified = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class UpdateApproverResult
        
        ''' <summary>
        ''' UpdateApproverResult adds SourceId to the common Id, ReferenceId and Success attributes;
        ''' the three identifiers are independent strings.
        ''' </summary>
        Private errorsField() As [Error]
        
        Private idField As String
        
        Private referenceIdField As String
        
        ''' <summary>
        ''' Among the result classes, only UpdateApproverResult and DeleteApproverResult carry
        ''' SourceId; like the other strings, it is absent from the XML when Nothing.
        ''' </summary>
        Private sourceIdField As String
        
        Private successField As Boolean
        
        Private successFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Errors() As [Error]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ReferenceId() As String
            Get
                Return Me.referenceIdField
            End Get
            Set
                Me.referenceIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SourceId() As String
            Get
                Return Me.sourceIdField
            End Get
            Set
                Me.sourceIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class DeleteApproverResult
        
        ''' <summary>
        ''' Has exactly the members of UpdateApproverResult but is a separate type bound to its own
        ''' XML type name.
        ''' </summary>
        Private errorsField() As [Error]
        
        Private idField As String
        
        Private referenceIdField As String
        
        ''' <summary>
        ''' Absent from the XML when Nothing, as with every string attribute here.
        ''' </summary>
        Private sourceIdField As String
        
        Private successField As Boolean
        
        Private successFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Errors() As [Error]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ReferenceId() As String
            Get
                Return Me.referenceIdField
            End Get
            Set
                Me.referenceIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SourceId() As String
            Get
                Return Me.sourceIdField
            End Get
            Set
                Me.sourceIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class CreateApproverResult
        
        ''' <summary>
        ''' CreateApproverResult has no SourceId, unlike the update and delete approver results. It
        ''' declares ReferenceId last, but since ReferenceId is an attribute, that position does not
        ''' change the XML.
        ''' </summary>
        Private errorsField() As [Error]
        
        Private idField As String
        
        Private successField As Boolean
        
        Private successFieldSpecified As Boolean
        
        Private referenceIdField As String
        
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Errors() As [Error]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same Success and SuccessSpecified rule: a missing attribute leaves both False.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ReferenceId() As String
            Get
                Return Me.referenceIdField
            End Get
            Set
                Me.referenceIdField = value
            End Set
        End Property
    End Class
    
End Namespace
