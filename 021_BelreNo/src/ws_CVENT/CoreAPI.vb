' Defines the serializable records this program exchanges with a SOAP web service: email send
' history, distribution lists, campaigns, speakers with their documents, links and sessions,
' session registration requests, approver deletions, event survey questions with answer and row
' choices, and event creation parameters. Each class is plain storage, with private backing fields
' behind public properties. XmlSerializer attributes on those properties set the XML shape: scalar
' values become attributes of the type's element, and arrays become repeated child elements with
' no wrapper. Optional Date, Boolean and Integer members are paired with an XmlIgnore'd
' ...Specified flag; the serializer writes the value only when the flag is True and sets the flag
' when it reads the value, so callers must set both. No accessor validates, converts or defaults
' anything, so formats and ranges are whatever the service accepts.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ws_CVENT
    
    ''' <summary>
    ''' XmlType puts this type in the service's schema namespace, so element and attribute names
    ''' must match that schema exactly. Serializable allows runtime serialization,
    ''' DebuggerStepThrough makes the debugger step over these accessors, and
    ''' DesignerCategory("code") makes design tools open the file as code. The same attribute set
    ''' sits on every class below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class EMarketingEmailHistory
        Inherits CvObject
        
        ''' <summary>
        ''' One email sent to a contact under a campaign, with when it went, who sent it, who
        ''' received it and the outcome flags; every member is an XML attribute. String members have
        ''' no Specified flag because the serializer simply leaves out an attribute whose string is
        ''' Nothing.
        ''' </summary>
        Private campaignIDField As String
        
        Private contactIdField As String
        
        ''' <summary>
        ''' A Date can never be Nothing, so an unset or unread value holds Date.MinValue; the flag
        ''' in the next field is the only reliable sign that a sent date was actually present.
        ''' </summary>
        Private emailSentDateField As Date
        
        ''' <summary>
        ''' Specified pattern: when reading XML that carries EmailSentDate, the serializer fills the
        ''' date and sets this flag True. When writing, a date assigned in code with this flag still
        ''' False is left out of the message entirely.
        ''' </summary>
        Private emailSentDateFieldSpecified As Boolean
        
        Private emailStatusField As String
        
        Private fromEmailAddressField As String
        
        Private toEmailAddressField As String
        
        ''' <summary>
        ''' With its flag False, EmailViewed reads False whether the XML said false or had no
        ''' attribute at all; check EmailViewedSpecified to tell those two cases apart.
        ''' </summary>
        Private emailViewedField As Boolean
        
        Private emailViewedFieldSpecified As Boolean
        
        ''' <summary>
        ''' Same presence rule as EmailViewed: False here together with a False
        ''' EmailBouncedSpecified means no bounce information was present, not that the email was
        ''' known to be delivered.
        ''' </summary>
        Private emailBouncedField As Boolean
        
        Private emailBouncedFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional timestamp with its own presence flag below; it is independent of EmailSentDate,
        ''' so either can be present without the other.
        ''' </summary>
        Private lastModifiedDateField As Date
        
        Private lastModifiedDateFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CampaignID() As String
            Get
                ' Returns the stored reference as is, with no default substitution, so callers get
                ' Nothing when the attribute was absent or never assigned.
                Return Me.campaignIDField
            End Get
            Set
                ' Stores the value unchanged, with no trimming or format check; an empty string is
                ' still written as an empty attribute, whereas Nothing omits it.
                Me.campaignIDField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ContactId() As String
            Get
                Return Me.contactIdField
            End Get
            Set
                Me.contactIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EmailSentDate() As Date
            Get
                ' Returns Date.MinValue when nothing was read or assigned; EmailSentDateSpecified
                ' must be checked before trusting the value.
                Return Me.emailSentDateField
            End Get
            Set
                ' Assigning the date does not raise EmailSentDateSpecified; to send it, set
                ' EmailSentDate and then EmailSentDateSpecified = True, otherwise the value is
                ' silently dropped.
                Me.emailSentDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EmailSentDateSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag itself out of the XML. The serializer pairs it with
                ' EmailSentDate purely by the name PropertyName + "Specified", so renaming either
                ' property breaks the pairing.
                Return Me.emailSentDateFieldSpecified
            End Get
            Set
                ' Setting this True with no date assigned sends Date.MinValue as the attribute
                ' value.
                Me.emailSentDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EmailStatus() As String
            Get
                ' EmailStatus is free text rather than an enumeration, so any status value the
                ' service returns round-trips unchanged and nothing here restricts it.
                Return Me.emailStatusField
            End Get
            Set
                Me.emailStatusField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property FromEmailAddress() As String
            Get
                ' Sender and recipient addresses are held as plain strings; no address format is
                ' checked on read or write.
                Return Me.fromEmailAddressField
            End Get
            Set
                Me.fromEmailAddressField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ToEmailAddress() As String
            Get
                Return Me.toEmailAddressField
            End Get
            Set
                Me.toEmailAddressField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EmailViewed() As Boolean
            Get
                ' Worked example: XML with EmailViewed="true" sets this to True and
                ' EmailViewedSpecified to True; XML with no EmailViewed attribute leaves both
                ' False.
                Return Me.emailViewedField
            End Get
            Set
                Me.emailViewedField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EmailViewedSpecified() As Boolean
            Get
                Return Me.emailViewedFieldSpecified
            End Get
            Set
                ' When building an outgoing object, set this True only if EmailViewed should be
                ' sent; leaving it False omits the attribute even when EmailViewed is True.
                Me.emailViewedFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EmailBounced() As Boolean
            Get
                Return Me.emailBouncedField
            End Get
            Set
                ' Same write rule as EmailViewed: the value travels only when
                ' EmailBouncedSpecified is True.
                Me.emailBouncedField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EmailBouncedSpecified() As Boolean
            Get
                Return Me.emailBouncedFieldSpecified
            End Get
            Set
                Me.emailBouncedFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property LastModifiedDate() As Date
            Get
                Return Me.lastModifiedDateField
            End Get
            Set
                ' As with EmailSentDate, assigning this alone does not mark it present;
                ' LastModifiedDateSpecified must also be set for it to be written.
                Me.lastModifiedDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LastModifiedDateSpecified() As Boolean
            Get
                Return Me.lastModifiedDateFieldSpecified
            End Get
            Set
                ' Paired by name with LastModifiedDate; the serializer sets it True on read only
                ' when the attribute appears in the incoming element.
                Me.lastModifiedDateFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class DistributionList
        Inherits CvObject
        
        ''' <summary>
        ''' Distribution list record: name, active state, description, internal note and security
        ''' type, all written as attributes of one element. The list name is held here and travels
        ''' as the DistributionListName attribute.
        ''' </summary>
        Private distributionListNameField As String
        
        ''' <summary>
        ''' Unlike Campaign.Active, this Boolean has no Specified companion, so it is always
        ''' written: a fresh DistributionList sends Active="false" unless Active is set to True.
        ''' </summary>
        Private activeField As Boolean
        
        Private descriptionField As String
        
        Private internalNoteField As String
        
        ''' <summary>
        ''' SecurityType also has no presence flag, so it is always written; an instance that never
        ''' had it assigned sends the type's default value.
        ''' </summary>
        Private securityTypeField As DistributionListSecurityType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property DistributionListName() As String
            Get
                ' Returns Nothing when the name was never assigned or was missing from the
                ' incoming XML; in that case no DistributionListName attribute is written back
                ' out.
                Return Me.distributionListNameField
            End Get
            Set
                Me.distributionListNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Active() As Boolean
            Get
                ' Reads False both when the service sent false and when a new object never had it
                ' assigned; the two cases can't be told apart here.
                Return Me.activeField
            End Get
            Set
                ' Any assignment, True or False, is sent, because nothing suppresses this
                ' attribute.
                Me.activeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property InternalNote() As String
            Get
                ' InternalNote is an ordinary string attribute, written only when it is not
                ' Nothing.
                Return Me.internalNoteField
            End Get
            Set
                Me.internalNoteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SecurityType() As DistributionListSecurityType
            Get
                Return Me.securityTypeField
            End Get
            Set
                ' Stores the value as given; there is no range or membership check before it
                ' reaches the XML.
                Me.securityTypeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class Campaign
        Inherits CvObject
        
        ''' <summary>
        ''' Campaign record: code, name, optional active flag, sender name and address, internal
        ''' note, and custom fields. XmlElement("CustomFieldDetail") writes each array item as its
        ''' own &lt;CustomFieldDetail&gt; child directly under the campaign element, with no
        ''' wrapper; a Nothing array writes none.
        ''' </summary>
        Private customFieldDetailField() As CustomFieldDetail
        
        Private campaignCodeField As String
        
        Private campaignNameField As String
        
        ''' <summary>
        ''' Unlike DistributionList.Active, this Boolean is optional: it is written only when
        ''' ActiveSpecified is True.
        ''' </summary>
        Private activeField As Boolean
        
        ''' <summary>
        ''' Worked example: Active = False with ActiveSpecified = True sends Active="false"; Active
        ''' = False with ActiveSpecified = False sends no Active attribute, so the service receives
        ''' no instruction about the state.
        ''' </summary>
        Private activeFieldSpecified As Boolean
        
        Private fromFirstNameField As String
        
        Private fromLastNameField As String
        
        Private fromEmailAddressField As String
        
        Private internalNoteField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("CustomFieldDetail")>  _
        Public Property CustomFieldDetail() As CustomFieldDetail()
            Get
                ' Returns the stored array reference itself, not a copy, so changing an item
                ' through the returned array changes this campaign. Callers should check for
                ' Nothing before iterating.
                Return Me.customFieldDetailField
            End Get
            Set
                ' Keeps the caller's array reference, so later changes the caller makes to that
                ' array show up here and in any later serialization.
                Me.customFieldDetailField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CampaignCode() As String
            Get
                ' CampaignCode and CampaignName are separate attributes; nothing here keeps them
                ' consistent with each other.
                Return Me.campaignCodeField
            End Get
            Set
                Me.campaignCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CampaignName() As String
            Get
                Return Me.campaignNameField
            End Get
            Set
                Me.campaignNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Active() As Boolean
            Get
                Return Me.activeField
            End Get
            Set
                Me.activeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ActiveSpecified() As Boolean
            Get
                ' Set to True by the serializer only when the incoming campaign element carried an
                ' Active attribute.
                Return Me.activeFieldSpecified
            End Get
            Set
                ' Must be set True alongside Active for an outgoing campaign to carry its active
                ' state.
                Me.activeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property FromFirstName() As String
            Get
                Return Me.fromFirstNameField
            End Get
            Set
                Me.fromFirstNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property FromLastName() As String
            Get
                Return Me.fromLastNameField
            End Get
            Set
                Me.fromLastNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property FromEmailAddress() As String
            Get
                ' The sender address is a plain string, and the first and last name parts above
                ' are separate attributes that nothing here requires together.
                Return Me.fromEmailAddressField
            End Get
            Set
                Me.fromEmailAddressField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property InternalNote() As String
            Get
                Return Me.internalNoteField
            End Get
            Set
                Me.internalNoteField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class Speaker
        Inherits CvObject
        
        ''' <summary>
        ''' Speaker record: identity, contact and social links, event it belongs to, category,
        ''' website display flag, biography, notes, audit fields, and three child arrays for
        ''' documents, related websites and assigned sessions. Each array is written as repeated
        ''' elements named after its item type, in array order.
        ''' </summary>
        Private documentDetailField() As DocumentDetail
        
        ''' <summary>
        ''' Items are RelatedWebsitesDetail objects, each written as a &lt;RelatedWebsitesDetail&gt;
        ''' child element of the speaker.
        ''' </summary>
        Private relatedWebsitesDetailField() As RelatedWebsitesDetail
        
        ''' <summary>
        ''' Items are AssignedSessions objects; each array item holds a single session's id, name
        ''' and times.
        ''' </summary>
        Private assignedSessionsField() As AssignedSessions
        
        ''' <summary>
        ''' SpeakerId and SpeakerCode are two independent string attributes; neither is derived from
        ''' the other here.
        ''' </summary>
        Private speakerIdField As String
        
        Private firstNameField As String
        
        Private lastNameField As String
        
        Private emailAddressField As String
        
        Private prefixField As String
        
        Private designationField As String
        
        Private companyField As String
        
        Private titleField As String
        
        Private speakerCodeField As String
        
        ''' <summary>
        ''' EventId, EventTitle and EventCode are stored separately, and nothing here checks that
        ''' they describe the same event.
        ''' </summary>
        Private eventIdField As String
        
        Private eventTitleField As String
        
        Private eventCodeField As String
        
        ''' <summary>
        ''' Social profile addresses are held as plain strings; none of them is parsed or validated
        ''' as a URL before being written.
        ''' </summary>
        Private facebookURLField As String
        
        Private linkedInURLField As String
        
        Private twitterURLField As String
        
        ''' <summary>
        ''' CategoryId and Category are independent strings, so a maintainer updating one must
        ''' update the other explicitly if both are to be sent.
        ''' </summary>
        Private categoryIdField As String
        
        Private categoryField As String
        
        ''' <summary>
        ''' Optional Boolean governed by DisplayOnWebsiteSpecified; with the flag False it is left
        ''' out of outgoing XML.
        ''' </summary>
        Private displayOnWebsiteField As Boolean
        
        Private displayOnWebsiteFieldSpecified As Boolean
        
        Private profileImageURLField As String
        
        Private biographyField As String
        
        Private internalNoteField As String
        
        ''' <summary>
        ''' CreatedDate and LastModifiedDate each carry their own presence flag, whereas CreatedBy
        ''' and LastModifiedBy are strings that are omitted only when Nothing.
        ''' </summary>
        Private createdDateField As Date
        
        Private createdDateFieldSpecified As Boolean
        
        Private createdByField As String
        
        Private lastModifiedDateField As Date
        
        Private lastModifiedDateFieldSpecified As Boolean
        
        Private lastModifiedByField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("DocumentDetail")>  _
        Public Property DocumentDetail() As DocumentDetail()
            Get
                ' Returns the stored array reference; it stays Nothing on a new Speaker until
                ' assigned, so guard before looping.
                Return Me.documentDetailField
            End Get
            Set
                Me.documentDetailField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RelatedWebsitesDetail")>  _
        Public Property RelatedWebsitesDetail() As RelatedWebsitesDetail()
            Get
                ' The same reference-sharing rule as DocumentDetail: edits to the returned array's
                ' items alter this speaker.
                Return Me.relatedWebsitesDetailField
            End Get
            Set
                Me.relatedWebsitesDetailField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("AssignedSessions")>  _
        Public Property AssignedSessions() As AssignedSessions()
            Get
                ' Returns the array as stored, in the order its items were assigned or read.
                Return Me.assignedSessionsField
            End Get
            Set
                Me.assignedSessionsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SpeakerId() As String
            Get
                Return Me.speakerIdField
            End Get
            Set
                Me.speakerIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property FirstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EmailAddress() As String
            Get
                Return Me.emailAddressField
            End Get
            Set
                Me.emailAddressField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Prefix() As String
            Get
                Return Me.prefixField
            End Get
            Set
                Me.prefixField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Designation() As String
            Get
                Return Me.designationField
            End Get
            Set
                Me.designationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Company() As String
            Get
                Return Me.companyField
            End Get
            Set
                Me.companyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SpeakerCode() As String
            Get
                Return Me.speakerCodeField
            End Get
            Set
                Me.speakerCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventId() As String
            Get
                Return Me.eventIdField
            End Get
            Set
                Me.eventIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventTitle() As String
            Get
                Return Me.eventTitleField
            End Get
            Set
                Me.eventTitleField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventCode() As String
            Get
                Return Me.eventCodeField
            End Get
            Set
                Me.eventCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property FacebookURL() As String
            Get
                Return Me.facebookURLField
            End Get
            Set
                Me.facebookURLField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property LinkedInURL() As String
            Get
                Return Me.linkedInURLField
            End Get
            Set
                Me.linkedInURLField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property TwitterURL() As String
            Get
                Return Me.twitterURLField
            End Get
            Set
                Me.twitterURLField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CategoryId() As String
            Get
                Return Me.categoryIdField
            End Get
            Set
                Me.categoryIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Category() As String
            Get
                Return Me.categoryField
            End Get
            Set
                Me.categoryField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property DisplayOnWebsite() As Boolean
            Get
                ' Reads False when the attribute was absent; check DisplayOnWebsiteSpecified to
                ' know whether False was actually stated.
                Return Me.displayOnWebsiteField
            End Get
            Set
                Me.displayOnWebsiteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DisplayOnWebsiteSpecified() As Boolean
            Get
                Return Me.displayOnWebsiteFieldSpecified
            End Get
            Set
                ' Set this True together with DisplayOnWebsite to send an explicit choice,
                ' including an explicit False.
                Me.displayOnWebsiteFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ProfileImageURL() As String
            Get
                Return Me.profileImageURLField
            End Get
            Set
                Me.profileImageURLField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Biography() As String
            Get
                ' The biography is written as an XML attribute value, so line breaks and markup in
                ' it are escaped by the serializer rather than kept as child content.
                Return Me.biographyField
            End Get
            Set
                Me.biographyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property InternalNote() As String
            Get
                Return Me.internalNoteField
            End Get
            Set
                Me.internalNoteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CreatedDate() As Date
            Get
                Return Me.createdDateField
            End Get
            Set
                Me.createdDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CreatedDateSpecified() As Boolean
            Get
                ' Raised by the serializer only when a CreatedDate attribute was present on read.
                Return Me.createdDateFieldSpecified
            End Get
            Set
                ' Leave False on outgoing objects that shouldn't carry a creation time; True with
                ' no date assigned sends Date.MinValue.
                Me.createdDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CreatedBy() As String
            Get
                Return Me.createdByField
            End Get
            Set
                Me.createdByField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property LastModifiedDate() As Date
            Get
                Return Me.lastModifiedDateField
            End Get
            Set
                Me.lastModifiedDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LastModifiedDateSpecified() As Boolean
            Get
                ' Paired by name with LastModifiedDate; renaming either breaks the serializer's
                ' match.
                Return Me.lastModifiedDateFieldSpecified
            End Get
            Set
                Me.lastModifiedDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property LastModifiedBy() As String
            Get
                Return Me.lastModifiedByField
            End Get
            Set
                Me.lastModifiedByField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class RelatedWebsitesDetail
        
        ''' <summary>
        ''' One related website for a speaker: a link name, an address and an optional display flag.
        ''' It has no base class and, in this file, appears only as an item of
        ''' Speaker.RelatedWebsitesDetail. The link's display name is held here and written as the
        ''' LinkName attribute.
        ''' </summary>
        Private linkNameField As String
        
        ''' <summary>
        ''' The link address is kept as a plain string with no URL parsing.
        ''' </summary>
        Private linkURLField As String
        
        ''' <summary>
        ''' Optional Boolean, written only when DisplayLinkSpecified is True.
        ''' </summary>
        Private displayLinkField As Boolean
        
        ''' <summary>
        ''' Worked example: DisplayLink = True but this flag False gives an element with only
        ''' LinkName and LinkURL attributes.
        ''' </summary>
        Private displayLinkFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property LinkName() As String
            Get
                Return Me.linkNameField
            End Get
            Set
                Me.linkNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property LinkURL() As String
            Get
                Return Me.linkURLField
            End Get
            Set
                Me.linkURLField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property DisplayLink() As Boolean
            Get
                Return Me.displayLinkField
            End Get
            Set
                Me.displayLinkField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DisplayLinkSpecified() As Boolean
            Get
                Return Me.displayLinkFieldSpecified
            End Get
            Set
                Me.displayLinkFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class AssignedSessions
        
        ''' <summary>
        ''' One session assigned to a speaker: id, name and optional start and end times, all
        ''' written as attributes. This class has no base class.
        ''' </summary>
        Private sessionIdField As String
        
        Private sessionNameField As String
        
        ''' <summary>
        ''' The start and end dates each have their own flag, so either can be sent alone, and
        ''' nothing checks that the end falls after the start.
        ''' </summary>
        Private sessionStartDateField As Date
        
        Private sessionStartDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Worked example: start set with SessionStartDateSpecified True and
        ''' SessionEndDateSpecified False writes only SessionStartDate.
        ''' </summary>
        Private sessionEndDateField As Date
        
        Private sessionEndDateFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SessionId() As String
            Get
                Return Me.sessionIdField
            End Get
            Set
                Me.sessionIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SessionName() As String
            Get
                Return Me.sessionNameField
            End Get
            Set
                Me.sessionNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SessionStartDate() As Date
            Get
                ' Returns Date.MinValue when no start time was read or assigned; test
                ' SessionStartDateSpecified first.
                Return Me.sessionStartDateField
            End Get
            Set
                Me.sessionStartDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SessionStartDateSpecified() As Boolean
            Get
                Return Me.sessionStartDateFieldSpecified
            End Get
            Set
                ' Must be set True for an assigned start time to be written.
                Me.sessionStartDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SessionEndDate() As Date
            Get
                Return Me.sessionEndDateField
            End Get
            Set
                Me.sessionEndDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SessionEndDateSpecified() As Boolean
            Get
                Return Me.sessionEndDateFieldSpecified
            End Get
            Set
                ' Must be set True for an assigned end time to be written.
                Me.sessionEndDateFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class SessionRegInvitee
        Inherits CvObject
        
        ''' <summary>
        ''' Session registration request: a batch of invitees, the action to apply and the product
        ''' it targets. The invitees are held here as an array and written as repeated
        ''' &lt;CvInvitee&gt; children.
        ''' </summary>
        Private cvInviteeField() As CvInvitee
        
        ''' <summary>
        ''' Has no Specified flag, so the action attribute is always written, even on an instance
        ''' where it was never assigned.
        ''' </summary>
        Private sessionRegActionTypeField As SessionRegActionType
        
        ''' <summary>
        ''' A string attribute, left out of the XML when Nothing.
        ''' </summary>
        Private productIdField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("CvInvitee")>  _
        Public Property CvInvitee() As CvInvitee()
            Get
                ' Returns the stored array reference, Nothing until assigned or read.
                Return Me.cvInviteeField
            End Get
            Set
                Me.cvInviteeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SessionRegActionType() As SessionRegActionType
            Get
                Return Me.sessionRegActionTypeField
            End Get
            Set
                Me.sessionRegActionTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ProductId() As String
            Get
                Return Me.productIdField
            End Get
            Set
                Me.productIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class CvInvitee
        
        ''' <summary>
        ''' One invitee reference inside a SessionRegInvitee: an id, a confirmation number and a
        ''' message id, all optional string attributes with no base class. Since Nothing strings are
        ''' omitted, an invitee with only Id set is written with that one attribute.
        ''' </summary>
        Private idField As String
        
        Private confirmationNumberField As String
        
        Private messageIdField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ConfirmationNumber() As String
            Get
                Return Me.confirmationNumberField
            End Get
            Set
                Me.confirmationNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property MessageId() As String
            Get
                Return Me.messageIdField
            End Get
            Set
                Me.messageIdField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class DeleteApprover
        Inherits CvObject
        
        ''' <summary>
        ''' Approver deletion record made of two string attributes, each omitted from the XML when
        ''' Nothing.
        ''' </summary>
        Private approverCategoryIDField As String
        
        Private requestorSourceValueField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ApproverCategoryID() As String
            Get
                Return Me.approverCategoryIDField
            End Get
            Set
                Me.approverCategoryIDField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RequestorSourceValue() As String
            Get
                Return Me.requestorSourceValueField
            End Get
            Set
                Me.requestorSourceValueField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class EventQuestion
        Inherits CvObject
        
        ''' <summary>
        ''' Event survey question: text, code, survey and question types, owning event and product,
        ''' optional "other" settings and modification time, plus two child arrays. Answer choices
        ''' are written as repeated &lt;AnswerDetail&gt; elements, and row choices as repeated
        ''' &lt;RowDetail&gt; elements. The serializer keeps array order, so the order of choices
        ''' sent matches the array index order.
        ''' </summary>
        Private answerDetailField() As AnswerDetail
        
        ''' <summary>
        ''' Row choices are a separate array from answer choices; either array can be Nothing
        ''' independently.
        ''' </summary>
        Private rowDetailField() As RowDetail
        
        Private questionTextField As String
        
        Private questionCodeField As String
        
        ''' <summary>
        ''' SurveyType and QuestionType are free-text strings, so any value the service uses passes
        ''' through unchanged.
        ''' </summary>
        Private surveyTypeField As String
        
        Private questionTypeField As String
        
        Private eventIdField As String
        
        Private eventCodeField As String
        
        Private eventTitleField As String
        
        ''' <summary>
        ''' ProductName and ProductId are independent strings with no consistency check between
        ''' them.
        ''' </summary>
        Private productNameField As String
        
        Private productIdField As String
        
        Private internalNoteField As String
        
        ''' <summary>
        ''' Optional Boolean controlled by AllowOtherSpecified.
        ''' </summary>
        Private allowOtherField As Boolean
        
        Private allowOtherFieldSpecified As Boolean
        
        ''' <summary>
        ''' OtherLabel is not tied to AllowOther here: a non-Nothing label is sent even when
        ''' AllowOther is False or not specified.
        ''' </summary>
        Private otherLabelField As String
        
        ''' <summary>
        ''' Optional modification time with its own presence flag below.
        ''' </summary>
        Private lastModifiedDateField As Date
        
        Private lastModifiedDateFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("AnswerDetail")>  _
        Public Property AnswerDetail() As AnswerDetail()
            Get
                ' Returns the stored array reference; modifying items through it modifies this
                ' question.
                Return Me.answerDetailField
            End Get
            Set
                Me.answerDetailField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RowDetail")>  _
        Public Property RowDetail() As RowDetail()
            Get
                Return Me.rowDetailField
            End Get
            Set
                Me.rowDetailField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property QuestionText() As String
            Get
                Return Me.questionTextField
            End Get
            Set
                Me.questionTextField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property QuestionCode() As String
            Get
                Return Me.questionCodeField
            End Get
            Set
                Me.questionCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SurveyType() As String
            Get
                Return Me.surveyTypeField
            End Get
            Set
                Me.surveyTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property QuestionType() As String
            Get
                Return Me.questionTypeField
            End Get
            Set
                Me.questionTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventId() As String
            Get
                Return Me.eventIdField
            End Get
            Set
                Me.eventIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventCode() As String
            Get
                Return Me.eventCodeField
            End Get
            Set
                Me.eventCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventTitle() As String
            Get
                Return Me.eventTitleField
            End Get
            Set
                Me.eventTitleField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ProductName() As String
            Get
                Return Me.productNameField
            End Get
            Set
                Me.productNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ProductId() As String
            Get
                Return Me.productIdField
            End Get
            Set
                Me.productIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property InternalNote() As String
            Get
                Return Me.internalNoteField
            End Get
            Set
                Me.internalNoteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AllowOther() As Boolean
            Get
                Return Me.allowOtherField
            End Get
            Set
                ' Stores the value only; AllowOtherSpecified must also be set True for it to be
                ' sent.
                Me.allowOtherField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AllowOtherSpecified() As Boolean
            Get
                Return Me.allowOtherFieldSpecified
            End Get
            Set
                ' Set True by the serializer when an AllowOther attribute was read, and required
                ' True by it before AllowOther is written.
                Me.allowOtherFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property OtherLabel() As String
            Get
                Return Me.otherLabelField
            End Get
            Set
                Me.otherLabelField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property LastModifiedDate() As Date
            Get
                Return Me.lastModifiedDateField
            End Get
            Set
                Me.lastModifiedDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LastModifiedDateSpecified() As Boolean
            Get
                Return Me.lastModifiedDateFieldSpecified
            End Get
            Set
                ' Required True for LastModifiedDate to be written.
                Me.lastModifiedDateFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class AnswerDetail
        
        ''' <summary>
        ''' One answer choice, written as an AnswerText attribute on an &lt;AnswerDetail&gt;
        ''' element. It has no base class and, in this file, appears only in
        ''' EventQuestion.AnswerDetail.
        ''' </summary>
        Private answerTextField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AnswerText() As String
            Get
                Return Me.answerTextField
            End Get
            Set
                Me.answerTextField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class RowDetail
        
        ''' <summary>
        ''' One row choice, written as a RowText attribute on a &lt;RowDetail&gt; element. It
        ''' appears only in EventQuestion.RowDetail in this file.
        ''' </summary>
        Private rowTextField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RowText() As String
            Get
                Return Me.rowTextField
            End Get
            Set
                Me.rowTextField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class EventParameters
        Inherits CvObject
        
        ''' <summary>
        ''' Event creation parameters: title, description, optional capacity, location and address,
        ''' contact phone, time zone code, optional start, end and RSVP dates, planner details, and
        ''' custom fields. Custom fields are written as repeated &lt;CustomFieldDetail&gt; children,
        ''' as in Campaign.
        ''' </summary>
        Private customFieldDetailField() As CustomFieldDetail
        
        Private titleField As String
        
        Private descriptionField As String
        
        ''' <summary>
        ''' Integer capacity; like the dates, it can't be Nothing, so presence is carried by the
        ''' flag below.
        ''' </summary>
        Private capacityField As Integer
        
        ''' <summary>
        ''' Worked example: Capacity = 0 with this flag False writes no Capacity attribute; Capacity
        ''' = 0 with this flag True writes Capacity="0". A negative value is sent as is, since
        ''' nothing checks the range.
        ''' </summary>
        Private capacityFieldSpecified As Boolean
        
        Private locationNameField As String
        
        ''' <summary>
        ''' Three separate address lines, each an independent optional string attribute.
        ''' </summary>
        Private address1Field As String
        
        Private address2Field As String
        
        Private address3Field As String
        
        Private cityField As String
        
        ''' <summary>
        ''' State, postal and country codes are plain strings with no format or length check.
        ''' </summary>
        Private stateCodeField As String
        
        Private postalCodeField As String
        
        Private countryCodeField As String
        
        Private phoneField As String
        
        ''' <summary>
        ''' TimeZoneCode is only stored and sent. No code here applies it to StartDate, EndDate or
        ''' RSVPByDate, whose text the serializer produces from each Date value by its own rules.
        ''' </summary>
        Private timeZoneCodeField As String
        
        ''' <summary>
        ''' Start, end and RSVP dates each have their own presence flag, and nothing enforces their
        ''' order relative to one another.
        ''' </summary>
        Private startDateField As Date
        
        Private startDateFieldSpecified As Boolean
        
        Private endDateField As Date
        
        Private endDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' The planner's first name, last name and email address are three separate optional string
        ''' attributes.
        ''' </summary>
        Private plannerFirstNameField As String
        
        Private plannerLastNameField As String
        
        Private plannerEmailAddressField As String
        
        ''' <summary>
        ''' The RSVP deadline is optional, and its flag is independent of the start and end flags.
        ''' </summary>
        Private rSVPByDateField As Date
        
        Private rSVPByDateFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("CustomFieldDetail")>  _
        Public Property CustomFieldDetail() As CustomFieldDetail()
            Get
                ' Returns the stored array, or Nothing on a new instance.
                Return Me.customFieldDetailField
            End Get
            Set
                Me.customFieldDetailField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Capacity() As Integer
            Get
                Return Me.capacityField
            End Get
            Set
                ' Assigning a capacity doesn't mark it present; CapacitySpecified must be set True
                ' as well.
                Me.capacityField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CapacitySpecified() As Boolean
            Get
                Return Me.capacityFieldSpecified
            End Get
            Set
                ' Raised by the serializer when a Capacity attribute is read; on outgoing objects
                ' it alone decides whether Capacity is written.
                Me.capacityFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property LocationName() As String
            Get
                Return Me.locationNameField
            End Get
            Set
                Me.locationNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Address1() As String
            Get
                Return Me.address1Field
            End Get
            Set
                Me.address1Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Address2() As String
            Get
                Return Me.address2Field
            End Get
            Set
                Me.address2Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Address3() As String
            Get
                Return Me.address3Field
            End Get
            Set
                Me.address3Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StateCode() As String
            Get
                Return Me.stateCodeField
            End Get
            Set
                Me.stateCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property PostalCode() As String
            Get
                Return Me.postalCodeField
            End Get
            Set
                Me.postalCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CountryCode() As String
            Get
                Return Me.countryCodeField
            End Get
            Set
                Me.countryCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Phone() As String
            Get
                Return Me.phoneField
            End Get
            Set
                Me.phoneField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property TimeZoneCode() As String
            Get
                Return Me.timeZoneCodeField
            End Get
            Set
                Me.timeZoneCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StartDate() As Date
            Get
                Return Me.startDateField
            End Get
            Set
                ' Stores the start time only; StartDateSpecified must also be True for it to be
                ' sent.
                Me.startDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property StartDateSpecified() As Boolean
            Get
                Return Me.startDateFieldSpecified
            End Get
            Set
                ' Left False, the start date is omitted even if StartDate was assigned.
                Me.startDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EndDate() As Date
            Get
                Return Me.endDateField
            End Get
            Set
                ' Stores the end time only; EndDateSpecified governs whether it is written.
                Me.endDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EndDateSpecified() As Boolean
            Get
                Return Me.endDateFieldSpecified
            End Get
            Set
                ' Left False, the end date is omitted even if EndDate was assigned.
                Me.endDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property PlannerFirstName() As String
            Get
                Return Me.plannerFirstNameField
            End Get
            Set
                Me.plannerFirstNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property PlannerLastName() As String
            Get
                Return Me.plannerLastNameField
            End Get
            Set
                Me.plannerLastNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property PlannerEmailAddress() As String
            Get
                Return Me.plannerEmailAddressField
            End Get
            Set
                Me.plannerEmailAddressField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RSVPByDate() As Date
            Get
                Return Me.rSVPByDateField
            End Get
            Set
                ' Stores the RSVP deadline only; RSVPByDateSpecified must also be True for it to
                ' be sent.
                Me.rSVPByDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RSVPByDateSpecified() As Boolean
            Get
                Return Me.rSVPByDateFieldSpecified
            End Get
            Set
                ' The last presence flag in the class; as with the others, forgetting to set it
                ' True drops the RSVP date from the outgoing message without any error.
                Me.rSVPByDateFieldSpecified = value
            End Set
        End Property
    End Class
    
End Namespace
