' Defines the XML-serializable record for one meeting request. Scalar facts about the request, its
' form and the person who made it travel as XML attributes, while related details travel as
' repeated child elements. The XmlSerializer fills each private field from the matching attribute
' or element on read and emits them back on write, along with any serializable members inherited
' from CvObject. Dates and the Archived flag follow the Specified pattern: the XmlIgnore'd
' companion must be True for the value to be written, and it is set True when the value is read.
' No property validates, copies or links values, so keeping fields consistent with each other is
' up to callers.
Namespace ws_CVENT

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")> _
Public Class MeetingRequest
    Inherits CvObject

    ''' <summary>
    ''' Array fields start as Nothing. A request with no EventRequestInfo elements deserializes with
    ''' this still Nothing rather than an empty array, so readers must check for Nothing before
    ''' looping.
    ''' </summary>
    Private eventRequestInfoField() As EventRequestInfo

    Private rFPRequestInfoField() As RFPRequestInfo

    Private customFieldDetailField() As CustomFieldDetail

    ''' <summary>
    ''' Reuses DocumentDetail from the same namespace, so each item carries its own file attributes
    ''' and Specified flags independently of this request's flags.
    ''' </summary>
    Private documentDetailField() As DocumentDetail

    Private eventSurveyDetailField() As EventSurveyDetail

    Private requestNameField As String

    Private requestStatusField As String

    Private requestCodeField As String

    Private formIdField As String

    Private formNameField As String

    Private formDescriptionField As String

    Private formInternalNoteField As String

    Private requesterIdField As String

    Private requesterFirstNameField As String

    Private requesterLastNameField As String

    Private requesterEmailAddressField As String

    Private requesterTitleField As String

    Private requesterCompanyField As String

    Private requesterWorkPhoneField As String

    Private requesterHomePhoneField As String

    Private requesterWorkFaxField As String

    Private requesterMobilePhoneField As String

    Private requesterAddress1Field As String

    Private requesterAddress2Field As String

    Private requesterAddress3Field As String

    Private requesterCityField As String

    Private requesterStateField As String

    Private requesterStateCodeField As String

    Private requesterPostalCodeField As String

    Private requesterCountryField As String

    Private requesterCountryCodeField As String

    Private archivedField As Boolean

    Private archivedFieldSpecified As Boolean

    Private archiveDateField As Date

    Private archiveDateFieldSpecified As Boolean

    Private createdByField As String

    Private createdDateField As Date

    Private createdDateFieldSpecified As Boolean

    Private lastModifiedByField As String

    Private lastModifiedDateField As Date

    Private lastModifiedDateFieldSpecified As Boolean

    ''' <summary>
    ''' XmlElement on an array means no wrapper element. For example, a three-item array is written
    ''' as three consecutive EventRequestInfo elements directly inside the request element, and
    ''' reading them back rebuilds a three-item array.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("EventRequestInfo")> _
    Public Property EventRequestInfo() As EventRequestInfo()
        Get
            Return Me.eventRequestInfoField
        End Get
        Set
            Me.eventRequestInfoField = value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the stored array itself, so changing an item through it changes this
    ''' request, and assigning a new array replaces the old one entirely.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("RFPRequestInfo")> _
    Public Property RFPRequestInfo() As RFPRequestInfo()
        Get
            Return Me.rFPRequestInfoField
        End Get
        Set
            Me.rFPRequestInfoField = value
        End Set
    End Property

    ''' <summary>
    ''' Each custom field travels as its own element. Its content is defined by CustomFieldDetail,
    ''' not by this class.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("CustomFieldDetail")> _
    Public Property CustomFieldDetail() As CustomFieldDetail()
        Get
            Return Me.customFieldDetailField
        End Get
        Set
            Me.customFieldDetailField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("DocumentDetail")> _
    Public Property DocumentDetail() As DocumentDetail()
        Get
            Return Me.documentDetailField
        End Get
        Set
            Me.documentDetailField = value
        End Set
    End Property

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
    ''' A Nothing value omits the attribute, while an empty string is written as an empty attribute
    ''' and reads back as an empty string, so the two stay distinguishable.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property RequestName() As String
        Get
            Return Me.requestNameField
        End Get
        Set
            Me.requestNameField = value
        End Set
    End Property

    ''' <summary>
    ''' Carried as free text; no set of allowed status values is checked here.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property RequestStatus() As String
        Get
            Return Me.requestStatusField
        End Get
        Set
            Me.requestStatusField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property RequestCode() As String
        Get
            Return Me.requestCodeField
        End Get
        Set
            Me.requestCodeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property FormId() As String
        Get
            Return Me.formIdField
        End Get
        Set
            Me.formIdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property FormName() As String
        Get
            Return Me.formNameField
        End Get
        Set
            Me.formNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property FormDescription() As String
        Get
            Return Me.formDescriptionField
        End Get
        Set
            Me.formDescriptionField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property FormInternalNote() As String
        Get
            Return Me.formInternalNoteField
        End Get
        Set
            Me.formInternalNoteField = value
        End Set
    End Property

    ''' <summary>
    ''' RequesterId and the name, contact and address fields below are independent strings. Setting
    ''' one does not clear or update any of the others.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property RequesterId() As String
        Get
            Return Me.requesterIdField
        End Get
        Set
            Me.requesterIdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property RequesterFirstName() As String
        Get
            Return Me.requesterFirstNameField
        End Get
        Set
            Me.requesterFirstNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property RequesterLastName() As String
        Get
            Return Me.requesterLastNameField
        End Get
        Set
            Me.requesterLastNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property RequesterEmailAddress() As String
        Get
            Return Me.requesterEmailAddressField
        End Get
        Set
            Me.requesterEmailAddressField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property RequesterTitle() As String
        Get
            Return Me.requesterTitleField
        End Get
        Set
            Me.requesterTitleField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property RequesterCompany() As String
        Get
            Return Me.requesterCompanyField
        End Get
        Set
            Me.requesterCompanyField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property RequesterWorkPhone() As String
        Get
            Return Me.requesterWorkPhoneField
        End Get
        Set
            Me.requesterWorkPhoneField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property RequesterHomePhone() As String
        Get
            Return Me.requesterHomePhoneField
        End Get
        Set
            Me.requesterHomePhoneField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property RequesterWorkFax() As String
        Get
            Return Me.requesterWorkFaxField
        End Get
        Set
            Me.requesterWorkFaxField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property RequesterMobilePhone() As String
        Get
            Return Me.requesterMobilePhoneField
        End Get
        Set
            Me.requesterMobilePhoneField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property RequesterAddress1() As String
        Get
            Return Me.requesterAddress1Field
        End Get
        Set
            Me.requesterAddress1Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property RequesterAddress2() As String
        Get
            Return Me.requesterAddress2Field
        End Get
        Set
            Me.requesterAddress2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property RequesterAddress3() As String
        Get
            Return Me.requesterAddress3Field
        End Get
        Set
            Me.requesterAddress3Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property RequesterCity() As String
        Get
            Return Me.requesterCityField
        End Get
        Set
            Me.requesterCityField = value
        End Set
    End Property

    ''' <summary>
    ''' RequesterState and RequesterStateCode are stored separately, and nothing keeps them
    ''' consistent; the same holds for RequesterCountry and RequesterCountryCode below.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property RequesterState() As String
        Get
            Return Me.requesterStateField
        End Get
        Set
            Me.requesterStateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property RequesterStateCode() As String
        Get
            Return Me.requesterStateCodeField
        End Get
        Set
            Me.requesterStateCodeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property RequesterPostalCode() As String
        Get
            Return Me.requesterPostalCodeField
        End Get
        Set
            Me.requesterPostalCodeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property RequesterCountry() As String
        Get
            Return Me.requesterCountryField
        End Get
        Set
            Me.requesterCountryField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property RequesterCountryCode() As String
        Get
            Return Me.requesterCountryCodeField
        End Get
        Set
            Me.requesterCountryCodeField = value
        End Set
    End Property

    ''' <summary>
    ''' Archived = False is written only when ArchivedSpecified is True, so an omitted flag and an
    ''' explicit False produce different XML.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property Archived() As Boolean
        Get
            Return Me.archivedField
        End Get
        Set
            Me.archivedField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property ArchivedSpecified() As Boolean
        Get
            Return Me.archivedFieldSpecified
        End Get
        Set
            Me.archivedFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' ArchiveDate is not tied to Archived: either one can be set or specified without the other.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property ArchiveDate() As Date
        Get
            Return Me.archiveDateField
        End Get
        Set
            Me.archiveDateField = value
        End Set
    End Property

    ''' <summary>
    ''' When the ArchiveDate attribute is missing on read, this stays False and ArchiveDate stays
    ''' Date.MinValue. That value is the one to guard against when displaying the date.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property ArchiveDateSpecified() As Boolean
        Get
            Return Me.archiveDateFieldSpecified
        End Get
        Set
            Me.archiveDateFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' CreatedBy and LastModifiedBy are plain strings that are omitted when Nothing. Their dates
    ''' need Specified flags because a Date cannot be Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property CreatedBy() As String
        Get
            Return Me.createdByField
        End Get
        Set
            Me.createdByField = value
        End Set
    End Property

    ''' <summary>
    ''' Example: a CreatedDate with CreatedDateSpecified True is written as an xs:dateTime
    ''' attribute. With the flag False, the attribute is dropped even though the date holds a value.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property CreatedDate() As Date
        Get
            Return Me.createdDateField
        End Get
        Set
            Me.createdDateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property CreatedDateSpecified() As Boolean
        Get
            Return Me.createdDateFieldSpecified
        End Get
        Set
            Me.createdDateFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property LastModifiedBy() As String
        Get
            Return Me.lastModifiedByField
        End Get
        Set
            Me.lastModifiedByField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property LastModifiedDate() As Date
        Get
            Return Me.lastModifiedDateField
        End Get
        Set
            Me.lastModifiedDateField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this flag out of the XML. The serializer finds it by the LastModifiedDate
    ''' name plus Specified, so renaming either property breaks the pairing.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property LastModifiedDateSpecified() As Boolean
        Get
            Return Me.lastModifiedDateFieldSpecified
        End Get
        Set
            Me.lastModifiedDateFieldSpecified = value
        End Set
    End Property
End Class

End Namespace
