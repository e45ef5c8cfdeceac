' Holds the data of a supplier proposal as plain objects that XmlSerializer reads from and writes
' to XML in the service's schema namespace. SupplierProposal is the root. It owns single nested
' objects for venue, event and sleep-room details, plus repeated child arrays.
' ProposalSleepRoomInfo in turn owns arrays of ProposalSleepRoomAvailabilityDetail and
' ProposalAdditionalFeeDetail. No member does more than store what it is given: scalar values
' become XML attributes, and nested objects and arrays become child elements. Each optional
' value-type attribute is paired with an XmlIgnore'd Specified flag, and that flag, not the value,
' decides whether the attribute is written.
Namespace ws_CVENT

''' <summary>
''' The XmlType namespace qualifies this type in the XML. DebuggerStepThrough makes the debugger
''' step over these accessors. Serializable lets binary formatters copy the private fields directly.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
Public Class SupplierProposal
    Inherits CvObject
    
    ''' <summary>
    ''' Each nested-object field starts as Nothing. XmlSerializer omits the child element while the
    ''' field is Nothing, and after reading XML the field stays Nothing when the element is absent.
    ''' Readers of VenueInfo, EventInfo and the like must check for Nothing before dereferencing.
    ''' </summary>
    Private venueInfoField As SupplierProposalVenueInfo
    
    Private eventInfoField As ProposalEventInfo
    
    Private keyContactInfoField As ProposalKeyContactInfo
    
    Private sleepRoomInfoField As ProposalSleepRoomInfo
    
    Private eventRequirementsInfoField As ProposalEventRequirementsInfo
    
    ''' <summary>
    ''' The array fields back flattened lists: the XmlElement name on each property makes every item
    ''' a sibling element of that name, with no wrapper element. An instance built in code holds
    ''' Nothing here until assigned, and a Nothing array writes no elements, so check for Nothing
    ''' before looping.
    ''' </summary>
    Private attachmentDetailField() As ProposalAttachmentDetail
    
    Private packagePricingDetailField() As ProposalPackagePricingDetail
    
    Private surveyDetailField() As ProposalSurveyDetail
    
    Private conventionCenterInfoField As ConventionCenterInformation
    
    Private eventSpaceField() As ProposalEventSpaceInfo
    
    Private alternateSleepRoomAvailabilityDetailsField() As ProposalAlternateDateInfo
    
    ''' <summary>
    ''' The RFP and proposal strings map to attributes. A Nothing string writes no attribute, while
    ''' an empty string writes one with an empty value, so the two stay distinguishable in the XML.
    ''' </summary>
    Private rFPIdField As String
    
    Private rFPTypeField As String
    
    Private rFPStatusField As String
    
    Private rFPCodeField As String
    
    Private rFPNameField As String
    
    Private proposalStatusField As String
    
    ''' <summary>
    ''' A Date has no Nothing state, so an unset ProposalSentDate holds Date.MinValue.
    ''' ProposalSentDateSpecified, not this value, decides whether the date is sent.
    ''' </summary>
    Private proposalSentDateField As Date
    
    Private proposalSentDateFieldSpecified As Boolean
    
    ''' <summary>
    ''' Commissionable needs its Specified flag because False is a real answer. With
    ''' CommissionableSpecified False nothing is written; with it True, a False value is written as
    ''' Commissionable="false".
    ''' </summary>
    Private commissionableField As Boolean
    
    Private commissionableFieldSpecified As Boolean
    
    ''' <summary>
    ''' CommissionRate is held as text although the schema type is integer, so it is not limited to
    ''' the range of a .NET integer type. Callers convert it themselves; a value such as "12" is
    ''' written as CommissionRate="12".
    ''' </summary>
    Private commissionRateField As String
    
    Private createdDateField As Date
    
    Private createdDateFieldSpecified As Boolean
    
    Private createdByField As String
    
    Private lastModifiedDateField As Date
    
    Private lastModifiedDateFieldSpecified As Boolean
    
    Private lastModifiedByField As String
    
    ''' <summary>
    ''' The two unit-of-measure strings are labels carried with the proposal. Nothing here converts
    ''' any size or height into them.
    ''' </summary>
    Private roomSizeUnitOfMeasureField As String
    
    Private ceilingHeightUnitOfMeasureField As String
    
    ''' <summary>
    ''' With no XmlElement attribute, the element name comes from the property name. Renaming
    ''' VenueInfo, or any other unattributed object property, therefore changes the XML it reads and
    ''' writes.
    ''' </summary>
    Public Property VenueInfo() As SupplierProposalVenueInfo
        Get
            Return Me.venueInfoField
        End Get
        Set
            Me.venueInfoField = value
        End Set
    End Property
    
    Public Property EventInfo() As ProposalEventInfo
        Get
            Return Me.eventInfoField
        End Get
        Set
            Me.eventInfoField = value
        End Set
    End Property
    
    Public Property KeyContactInfo() As ProposalKeyContactInfo
        Get
            Return Me.keyContactInfoField
        End Get
        Set
            Me.keyContactInfoField = value
        End Set
    End Property
    
    Public Property SleepRoomInfo() As ProposalSleepRoomInfo
        Get
            Return Me.sleepRoomInfoField
        End Get
        Set
            Me.sleepRoomInfoField = value
        End Set
    End Property
    
    Public Property EventRequirementsInfo() As ProposalEventRequirementsInfo
        Get
            Return Me.eventRequirementsInfoField
        End Get
        Set
            Me.eventRequirementsInfoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Because XmlElement is applied to the array itself, two attachments appear as two consecutive
    ''' AttachmentDetail elements directly under the proposal, not inside a container element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("AttachmentDetail")>  _
    Public Property AttachmentDetail() As ProposalAttachmentDetail()
        Get
            Return Me.attachmentDetailField
        End Get
        Set
            Me.attachmentDetailField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute("PackagePricingDetail")>  _
    Public Property PackagePricingDetail() As ProposalPackagePricingDetail()
        Get
            Return Me.packagePricingDetailField
        End Get
        Set
            Me.packagePricingDetailField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute("SurveyDetail")>  _
    Public Property SurveyDetail() As ProposalSurveyDetail()
        Get
            Return Me.surveyDetailField
        End Get
        Set
            Me.surveyDetailField = value
        End Set
    End Property
    
    Public Property ConventionCenterInfo() As ConventionCenterInformation
        Get
            Return Me.conventionCenterInfoField
        End Get
        Set
            Me.conventionCenterInfoField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute("EventSpace")>  _
    Public Property EventSpace() As ProposalEventSpaceInfo()
        Get
            Return Me.eventSpaceField
        End Get
        Set
            Me.eventSpaceField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The element name is given by the attribute argument, so renaming the property alone leaves
    ''' the XML unchanged, while editing the argument changes it.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("AlternateSleepRoomAvailabilityDetails")>  _
    Public Property AlternateSleepRoomAvailabilityDetails() As ProposalAlternateDateInfo()
        Get
            Return Me.alternateSleepRoomAvailabilityDetailsField
        End Get
        Set
            Me.alternateSleepRoomAvailabilityDetailsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlAttribute with no name takes the property name, so RFPId is read and written as an
    ''' attribute called RFPId on the proposal element. The same holds for every unnamed attribute
    ''' property below.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property RFPId() As String
        Get
            Return Me.rFPIdField
        End Get
        Set
            Me.rFPIdField = value
        End Set
    End Property
    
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
    Public Property RFPStatus() As String
        Get
            Return Me.rFPStatusField
        End Get
        Set
            Me.rFPStatusField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property RFPCode() As String
        Get
            Return Me.rFPCodeField
        End Get
        Set
            Me.rFPCodeField = value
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
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ProposalStatus() As String
        Get
            Return Me.proposalStatusField
        End Get
        Set
            Me.proposalStatusField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Assigning ProposalSentDate does not set ProposalSentDateSpecified. Code building a proposal
    ''' must set both, or the date is silently left out of the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ProposalSentDate() As Date
        Get
            Return Me.proposalSentDateField
        End Get
        Set
            Me.proposalSentDateField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlSerializer recognises a Boolean named after a member plus Specified. On writing, it emits
    ''' ProposalSentDate only when this flag is True; on reading, it sets the flag to True when the
    ''' attribute is present. XmlIgnore keeps the flag itself out of the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ProposalSentDateSpecified() As Boolean
        Get
            Return Me.proposalSentDateFieldSpecified
        End Get
        Set
            Me.proposalSentDateFieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Commissionable() As Boolean
        Get
            Return Me.commissionableField
        End Get
        Set
            Me.commissionableField = value
        End Set
    End Property
    
    ''' <summary>
    ''' This flag is False by default, so a freshly built proposal omits Commissionable even after
    ''' Commissionable is set to True, until this flag is also set.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CommissionableSpecified() As Boolean
        Get
            Return Me.commissionableFieldSpecified
        End Get
        Set
            Me.commissionableFieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
    Public Property CommissionRate() As String
        Get
            Return Me.commissionRateField
        End Get
        Set
            Me.commissionRateField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The created and modified stamps follow the same Date-plus-Specified pairing. Read
    ''' CreatedDate only when CreatedDateSpecified is True, since otherwise it is Date.MinValue
    ''' rather than a real stamp.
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
    Public Property RoomSizeUnitOfMeasure() As String
        Get
            Return Me.roomSizeUnitOfMeasureField
        End Get
        Set
            Me.roomSizeUnitOfMeasureField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CeilingHeightUnitOfMeasure() As String
        Get
            Return Me.ceilingHeightUnitOfMeasureField
        End Get
        Set
            Me.ceilingHeightUnitOfMeasureField = value
        End Set
    End Property
End Class

''' <summary>
''' Names the venue the proposal is for. All four members are plain string attributes with no
''' Specified flags, because a Nothing string is already left out.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
Public Class SupplierProposalVenueInfo
    
    Private venueNameField As String
    
    Private venueTypeField As String
    
    Private venueCodeField As String
    
    Private sourceIdField As String
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property VenueName() As String
        Get
            Return Me.venueNameField
        End Get
        Set
            Me.venueNameField = value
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
    Public Property VenueCode() As String
        Get
            Return Me.venueCodeField
        End Get
        Set
            Me.venueCodeField = value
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
End Class

''' <summary>
''' Holds dates, cost and free-text notes for the main event window and for two alternate windows.
''' Each alternate window has its own start, end, sleep-room rate and note, numbered 1 and 2 in the
''' names.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
Public Class ProposalEventInfo
    
    ''' <summary>
    ''' EventStartDate and EventEndDate each carry their own Specified flag, so one can be sent
    ''' without the other. Nothing here checks that the end falls after the start.
    ''' </summary>
    Private eventStartDateField As Date
    
    Private eventStartDateFieldSpecified As Boolean
    
    Private eventEndDateField As Date
    
    Private eventEndDateFieldSpecified As Boolean
    
    Private availabilityField As String
    
    ''' <summary>
    ''' Currency is a separate string; the EstimatedTotalCost Double carries no currency of its own.
    ''' </summary>
    Private currencyField As String
    
    ''' <summary>
    ''' EstimatedTotalCost defaults to 0, which cannot be told from a real zero cost unless
    ''' EstimatedTotalCostSpecified is checked. With the flag False the attribute is omitted; with
    ''' it True, a 0 is written as EstimatedTotalCost="0".
    ''' </summary>
    Private estimatedTotalCostField As Double
    
    Private estimatedTotalCostFieldSpecified As Boolean
    
    Private additionalInformationField As String
    
    ''' <summary>
    ''' The alternate windows repeat the main pattern. AlternateStartDate1 and AlternateEndDate1 are
    ''' optional independently of each other and of the second window.
    ''' </summary>
    Private alternateStartDate1Field As Date
    
    Private alternateStartDate1FieldSpecified As Boolean
    
    Private alternateEndDate1Field As Date
    
    Private alternateEndDate1FieldSpecified As Boolean
    
    ''' <summary>
    ''' Alternate sleep-room rates are strings, unlike the Double rates in
    ''' ProposalSleepRoomAvailabilityDetail. They must be parsed before any arithmetic.
    ''' </summary>
    Private alternateSleepRoomRate1Field As String
    
    Private alternateAdditionalInformation1Field As String
    
    Private alternateStartDate2Field As Date
    
    Private alternateStartDate2FieldSpecified As Boolean
    
    Private alternateEndDate2Field As Date
    
    Private alternateEndDate2FieldSpecified As Boolean
    
    Private alternateSleepRoomRate2Field As String
    
    Private alternateAdditionalInformation2Field As String
    
    Private concessionAdditionalInformationField As String
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property EventStartDate() As Date
        Get
            Return Me.eventStartDateField
        End Get
        Set
            Me.eventStartDateField = value
        End Set
    End Property
    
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
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property EventEndDateSpecified() As Boolean
        Get
            Return Me.eventEndDateFieldSpecified
        End Get
        Set
            Me.eventEndDateFieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Availability() As String
        Get
            Return Me.availabilityField
        End Get
        Set
            Me.availabilityField = value
        End Set
    End Property
    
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
    Public Property EstimatedTotalCost() As Double
        Get
            Return Me.estimatedTotalCostField
        End Get
        Set
            Me.estimatedTotalCostField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property EstimatedTotalCostSpecified() As Boolean
        Get
            Return Me.estimatedTotalCostFieldSpecified
        End Get
        Set
            Me.estimatedTotalCostFieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property AdditionalInformation() As String
        Get
            Return Me.additionalInformationField
        End Get
        Set
            Me.additionalInformationField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property AlternateStartDate1() As Date
        Get
            Return Me.alternateStartDate1Field
        End Get
        Set
            Me.alternateStartDate1Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property AlternateStartDate1Specified() As Boolean
        Get
            Return Me.alternateStartDate1FieldSpecified
        End Get
        Set
            Me.alternateStartDate1FieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property AlternateEndDate1() As Date
        Get
            Return Me.alternateEndDate1Field
        End Get
        Set
            Me.alternateEndDate1Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property AlternateEndDate1Specified() As Boolean
        Get
            Return Me.alternateEndDate1FieldSpecified
        End Get
        Set
            Me.alternateEndDate1FieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property AlternateSleepRoomRate1() As String
        Get
            Return Me.alternateSleepRoomRate1Field
        End Get
        Set
            Me.alternateSleepRoomRate1Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property AlternateAdditionalInformation1() As String
        Get
            Return Me.alternateAdditionalInformation1Field
        End Get
        Set
            Me.alternateAdditionalInformation1Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property AlternateStartDate2() As Date
        Get
            Return Me.alternateStartDate2Field
        End Get
        Set
            Me.alternateStartDate2Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property AlternateStartDate2Specified() As Boolean
        Get
            Return Me.alternateStartDate2FieldSpecified
        End Get
        Set
            Me.alternateStartDate2FieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property AlternateEndDate2() As Date
        Get
            Return Me.alternateEndDate2Field
        End Get
        Set
            Me.alternateEndDate2Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property AlternateEndDate2Specified() As Boolean
        Get
            Return Me.alternateEndDate2FieldSpecified
        End Get
        Set
            Me.alternateEndDate2FieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property AlternateSleepRoomRate2() As String
        Get
            Return Me.alternateSleepRoomRate2Field
        End Get
        Set
            Me.alternateSleepRoomRate2Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property AlternateAdditionalInformation2() As String
        Get
            Return Me.alternateAdditionalInformation2Field
        End Get
        Set
            Me.alternateAdditionalInformation2Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ConcessionAdditionalInformation() As String
        Get
            Return Me.concessionAdditionalInformationField
        End Get
        Set
            Me.concessionAdditionalInformationField = value
        End Set
    End Property
End Class

''' <summary>
''' Holds the sleep-room section of a proposal: per-day availability rows and extra fees as
''' flattened arrays, plus a check-in date and a needs-met answer with notes.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
Public Class ProposalSleepRoomInfo
    
    ''' <summary>
    ''' Each availability row becomes a SleepRoomAvailabilityDetail element, and each fee an
    ''' AdditionalFeeDetail element, both directly under this object. The order of items in the
    ''' arrays is the order of the elements.
    ''' </summary>
    Private sleepRoomAvailabilityDetailField() As ProposalSleepRoomAvailabilityDetail
    
    Private additionalFeeDetailField() As ProposalAdditionalFeeDetail
    
    Private checkInDateField As Date
    
    Private checkInDateFieldSpecified As Boolean
    
    ''' <summary>
    ''' SleepRoomNeedsMet is a yes/no value where False is a real answer. Consult
    ''' SleepRoomNeedsMetSpecified to tell False apart from no answer at all.
    ''' </summary>
    Private sleepRoomNeedsMetField As Boolean
    
    Private sleepRoomNeedsMetFieldSpecified As Boolean
    
    Private sleepRoomNeedsMetAdditionalInfoField As String
    
    Private feeAdditionalInformationField As String
    
    <System.Xml.Serialization.XmlElementAttribute("SleepRoomAvailabilityDetail")>  _
    Public Property SleepRoomAvailabilityDetail() As ProposalSleepRoomAvailabilityDetail()
        Get
            Return Me.sleepRoomAvailabilityDetailField
        End Get
        Set
            Me.sleepRoomAvailabilityDetailField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute("AdditionalFeeDetail")>  _
    Public Property AdditionalFeeDetail() As ProposalAdditionalFeeDetail()
        Get
            Return Me.additionalFeeDetailField
        End Get
        Set
            Me.additionalFeeDetailField = value
        End Set
    End Property
    
    ''' <summary>
    ''' CheckInDate defaults to Date.MinValue and is written only when CheckInDateSpecified is True.
    ''' Nothing links it to the EventStartDate held in ProposalEventInfo.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CheckInDate() As Date
        Get
            Return Me.checkInDateField
        End Get
        Set
            Me.checkInDateField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CheckInDateSpecified() As Boolean
        Get
            Return Me.checkInDateFieldSpecified
        End Get
        Set
            Me.checkInDateFieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SleepRoomNeedsMet() As Boolean
        Get
            Return Me.sleepRoomNeedsMetField
        End Get
        Set
            Me.sleepRoomNeedsMetField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property SleepRoomNeedsMetSpecified() As Boolean
        Get
            Return Me.sleepRoomNeedsMetFieldSpecified
        End Get
        Set
            Me.sleepRoomNeedsMetFieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SleepRoomNeedsMetAdditionalInfo() As String
        Get
            Return Me.sleepRoomNeedsMetAdditionalInfoField
        End Get
        Set
            Me.sleepRoomNeedsMetAdditionalInfoField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property FeeAdditionalInformation() As String
        Get
            Return Me.feeAdditionalInformationField
        End Get
        Set
            Me.feeAdditionalInformationField = value
        End Set
    End Property
End Class

''' <summary>
''' Holds one day of sleep-room availability. For each room kind (any, single, double, suite, staff)
''' it stores a quantity as integer-typed text and a Double rate with its own Specified flag.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
Public Class ProposalSleepRoomAvailabilityDetail
    
    ''' <summary>
    ''' DayNumber is integer-typed text, so a row keyed "3" is written as DayNumber="3". It is
    ''' independent of Date, and either may be present without the other.
    ''' </summary>
    Private dayNumberField As String
    
    Private dateField As Date
    
    Private dateFieldSpecified As Boolean
    
    Private dateTypeField As String
    
    ''' <summary>
    ''' Quantities have no Specified flags because a Nothing string is already omitted; rates are
    ''' Doubles and need flags. For a row with 10 single rooms at 129.5, set SingleRoomQuantity to
    ''' "10", SingleRoomRate to 129.5 and SingleRoomRateSpecified to True, or only the quantity is
    ''' written.
    ''' </summary>
    Private anyRoomQuantityField As String
    
    ''' <summary>
    ''' With AnyRoomRateSpecified False, a rate of 0 and an unset rate look the same in memory. Test
    ''' the flag before treating the rate as a price.
    ''' </summary>
    Private anyRoomRateField As Double
    
    Private anyRoomRateFieldSpecified As Boolean
    
    Private singleRoomQuantityField As String
    
    Private singleRoomRateField As Double
    
    Private singleRoomRateFieldSpecified As Boolean
    
    Private doubleRoomQuantityField As String
    
    Private doubleRoomRateField As Double
    
    Private doubleRoomRateFieldSpecified As Boolean
    
    Private suiteQuantityField As String
    
    Private suiteRateField As Double
    
    Private suiteRateFieldSpecified As Boolean
    
    Private sleepRoomNoteField As String
    
    Private staffRoomQuantityField As String
    
    Private staffRoomRateField As Double
    
    Private staffRoomRateFieldSpecified As Boolean
    
    ''' <summary>
    ''' The DataType of integer only types the attribute in the schema. The property still accepts
    ''' any string, so nothing here rejects non-numeric text.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
    Public Property DayNumber() As String
        Get
            Return Me.dayNumberField
        End Get
        Set
            Me.dayNumberField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Brackets let the property be called Date, which is a VB keyword. The XML attribute is named
    ''' plain Date, and the property's type is the Date structure.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property [Date]() As Date
        Get
            Return Me.dateField
        End Get
        Set
            Me.dateField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Reading a row without a Date attribute leaves DateSpecified False and Date at Date.MinValue.
    ''' Code that orders rows by Date should check this flag first.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property DateSpecified() As Boolean
        Get
            Return Me.dateFieldSpecified
        End Get
        Set
            Me.dateFieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DateType() As String
        Get
            Return Me.dateTypeField
        End Get
        Set
            Me.dateTypeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
    Public Property AnyRoomQuantity() As String
        Get
            Return Me.anyRoomQuantityField
        End Get
        Set
            Me.anyRoomQuantityField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property AnyRoomRate() As Double
        Get
            Return Me.anyRoomRateField
        End Get
        Set
            Me.anyRoomRateField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property AnyRoomRateSpecified() As Boolean
        Get
            Return Me.anyRoomRateFieldSpecified
        End Get
        Set
            Me.anyRoomRateFieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
    Public Property SingleRoomQuantity() As String
        Get
            Return Me.singleRoomQuantityField
        End Get
        Set
            Me.singleRoomQuantityField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SingleRoomRate() As Double
        Get
            Return Me.singleRoomRateField
        End Get
        Set
            Me.singleRoomRateField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property SingleRoomRateSpecified() As Boolean
        Get
            Return Me.singleRoomRateFieldSpecified
        End Get
        Set
            Me.singleRoomRateFieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
    Public Property DoubleRoomQuantity() As String
        Get
            Return Me.doubleRoomQuantityField
        End Get
        Set
            Me.doubleRoomQuantityField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DoubleRoomRate() As Double
        Get
            Return Me.doubleRoomRateField
        End Get
        Set
            Me.doubleRoomRateField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property DoubleRoomRateSpecified() As Boolean
        Get
            Return Me.doubleRoomRateFieldSpecified
        End Get
        Set
            Me.doubleRoomRateFieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
    Public Property SuiteQuantity() As String
        Get
            Return Me.suiteQuantityField
        End Get
        Set
            Me.suiteQuantityField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SuiteRate() As Double
        Get
            Return Me.suiteRateField
        End Get
        Set
            Me.suiteRateField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property SuiteRateSpecified() As Boolean
        Get
            Return Me.suiteRateFieldSpecified
        End Get
        Set
            Me.suiteRateFieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SleepRoomNote() As String
        Get
            Return Me.sleepRoomNoteField
        End Get
        Set
            Me.sleepRoomNoteField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Staff rooms follow the same pairing as the guest room kinds: StaffRoomQuantity is
    ''' integer-typed text, and StaffRoomRate is a Double written only when StaffRoomRateSpecified
    ''' is True.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
    Public Property StaffRoomQuantity() As String
        Get
            Return Me.staffRoomQuantityField
        End Get
        Set
            Me.staffRoomQuantityField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property StaffRoomRate() As Double
        Get
            Return Me.staffRoomRateField
        End Get
        Set
            Me.staffRoomRateField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property StaffRoomRateSpecified() As Boolean
        Get
            Return Me.staffRoomRateFieldSpecified
        End Get
        Set
            Me.staffRoomRateFieldSpecified = value
        End Set
    End Property
End Class

''' <summary>
''' Holds one extra fee: category, type and amount, all as strings, so no numeric checks happen
''' here.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
Public Class ProposalAdditionalFeeDetail
    
    ''' <summary>
    ''' The three fee fields are stored as received; none is checked against a list of allowed
    ''' categories or types.
    ''' </summary>
    Private categoryField As String
    
    Private typeField As String
    
    Private valueField As String
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Category() As String
        Get
            Return Me.categoryField
        End Get
        Set
            Me.categoryField = value
        End Set
    End Property
    
    ''' <summary>
    ''' [Type] is bracketed because Type is a VB keyword; the XML attribute is named Type.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property [Type]() As String
        Get
            Return Me.typeField
        End Get
        Set
            Me.typeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Value is text, so a fee amount must be parsed by the caller before use.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Value() As String
        Get
            Return Me.valueField
        End Get
        Set
            ' Inside this setter, the lower-case value is the implicit setter parameter, not the
            ' Value property. VB is case-insensitive and the parameter shadows the property, so
            ' this line stores the incoming argument.
            Me.valueField = value
        End Set
    End Property
End Class

End Namespace
