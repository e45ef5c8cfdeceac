' Defines the objects that XmlSerializer turns into and out of the remote service's RFP data: an
' RFP root, its event information with past-event history entries, and alternate date ranges. Each
' class only holds private fields behind plain get/set properties, and the serializer reaches them
' by reflection. String, Date, Boolean, Decimal and Double properties become XML attributes, while
' object and array properties become child elements. Each value-typed attribute is paired with a
' Boolean ...Specified property that decides whether it is written and records whether it was
' read. Base classes list their subclasses with XmlInclude so a derived object held in a
' base-typed slot keeps its type across a round trip.
Namespace ws_CVENT
    
    ''' <summary>
    ''' Serializable lets runtime formatters copy every private field, the Specified flags included.
    ''' DebuggerStepThrough makes the debugger step over these accessors instead of into them.
    ''' XmlType puts the class in the service's schema namespace, so the child elements it writes
    ''' are qualified with that namespace while its attributes stay unqualified.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class RFP
        Inherits CvObject
        
        ''' <summary>
        ''' Object-typed members with no XML attribute are written as a child element named after
        ''' the property. A Nothing value is left out of the output entirely, and on reading a
        ''' missing element leaves the field Nothing rather than an empty object.
        ''' </summary>
        Private eventInfoField As RFPEventInfo
        
        ''' <summary>
        ''' Arrays tagged with XmlElement are written flat: one element per item, repeated straight
        ''' under the RFP element with no wrapper. An empty array and Nothing both write no
        ''' elements, so after a round trip either one comes back as Nothing.
        ''' </summary>
        Private alternateDatesField() As RFPAlternateDate
        
        Private organizationInfoField As RFPOrganizationInfo
        
        Private keyContactInfoField As RFPKeyContactInfo
        
        Private eventRequirementInfoField As RFPEventRequirementInfo
        
        Private sleepRoomInfoField As RFPSleepRoomInfo
        
        Private attachmentDetailField() As RFPAttachmentDetail
        
        Private questionDetailField() As RFPQuestionDetail
        
        Private dinnerInfoField As RFPDinnerInfo
        
        Private supplierDetailField() As RFPSupplierDetail
        
        Private contractedDataDetailField() As ContractedDataDetail
        
        Private userVisibilityDetailField() As UserDetail
        
        Private userGroupVisibilityDetailField() As UserGroupDetail
        
        Private customFieldDetailField() As CustomFieldDetail
        
        ''' <summary>
        ''' String members become attributes. Nothing omits the attribute, while an empty string
        ''' writes it with an empty value, so the two cases stay distinct in the XML.
        ''' </summary>
        Private rFPTypeField As String
        
        Private rFPStatusField As String
        
        Private rFPCodeField As String
        
        Private rFPNameField As String
        
        Private eventIdField As String
        
        Private eventCodeField As String
        
        Private eventTitleField As String
        
        ''' <summary>
        ''' A Date can never be Nothing; unset it holds Date.MinValue (1 January 0001).
        ''' XmlSerializer therefore relies on the paired Specified flag below, not on the value, to
        ''' decide whether to write the attribute.
        ''' </summary>
        Private responseDueDateField As Date
        
        ''' <summary>
        ''' The serializer matches this flag to responseDueDateField through the "Specified" name
        ''' suffix. Renaming either property member breaks that pairing, and the date is then always
        ''' written.
        ''' </summary>
        Private responseDueDateFieldSpecified As Boolean
        
        Private decisionDateField As Date
        
        Private decisionDateFieldSpecified As Boolean
        
        Private awardedDateField As Date
        
        Private awardedDateFieldSpecified As Boolean
        
        Private cancelledDateField As Date
        
        Private cancelledDateFieldSpecified As Boolean
        
        Private cancelReasonField As String
        
        Private cancelReasonCommentsField As String
        
        ''' <summary>
        ''' False is also the default, so without the flag an explicit "false" from the service
        ''' could not be told apart from an attribute that was never sent.
        ''' </summary>
        Private multiAwardedField As Boolean
        
        Private multiAwardedFieldSpecified As Boolean
        
        Private currencyField As String
        
        Private rFPDescriptionField As String
        
        Private decisionFactorsField As String
        
        Private commissionableField As Boolean
        
        Private commissionableFieldSpecified As Boolean
        
        ''' <summary>
        ''' The flag lets a real rate of 0 be sent: CommissionRate = 0 with CommissionRateSpecified
        ''' = True writes the attribute as "0", while the same value with the flag False writes
        ''' nothing.
        ''' </summary>
        Private commissionRateField As Double
        
        Private commissionRateFieldSpecified As Boolean
        
        Private internalNoteField As String
        
        Private receivePackageRatesResponseField As Boolean
        
        Private receivePackageRatesResponseFieldSpecified As Boolean
        
        Private createdDateField As Date
        
        Private createdDateFieldSpecified As Boolean
        
        Private archivedField As Boolean
        
        Private archivedFieldSpecified As Boolean
        
        Private createdByField As String
        
        Private lastModifiedDateField As Date
        
        Private lastModifiedDateFieldSpecified As Boolean
        
        Private lastModifiedByField As String
        
        Private quickRFPField As Boolean
        
        Private quickRFPFieldSpecified As Boolean
        
        Private cityWideFlagField As Boolean
        
        Private cityWideFlagFieldSpecified As Boolean
        
        Private acceptRebatesField As Boolean
        
        Private acceptRebatesFieldSpecified As Boolean
        
        ''' <summary>
        ''' Held as a String although the attribute is declared as an XML integer, so arbitrarily
        ''' large values pass through; the property does no parsing or range checking of its own.
        ''' </summary>
        Private rebateField As String
        
        Private rebateTypeField As String
        
        ''' <summary>
        ''' The setter keeps the reference it is given, so the RFPEventInfo object is shared with
        ''' the caller and later changes to it show up when this RFP is serialized.
        ''' </summary>
        Public Property EventInfo() As RFPEventInfo
            Get
                Return Me.eventInfoField
            End Get
            Set
                Me.eventInfoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each RFPAlternateDate item is written as its own &lt;AlternateDates&gt; element. The
        ''' element name comes from this attribute, not from the item type, so changing the string
        ''' changes what the service receives.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("AlternateDates")>  _
        Public Property AlternateDates() As RFPAlternateDate()
            Get
                ' The getter hands out the stored array itself, not a copy. Replacing an item
                ' through the returned array changes this RFP directly, but growing the list needs
                ' a new array assigned through the setter.
                Return Me.alternateDatesField
            End Get
            Set
                Me.alternateDatesField = value
            End Set
        End Property
        
        Public Property OrganizationInfo() As RFPOrganizationInfo
            Get
                Return Me.organizationInfoField
            End Get
            Set
                Me.organizationInfoField = value
            End Set
        End Property
        
        Public Property KeyContactInfo() As RFPKeyContactInfo
            Get
                Return Me.keyContactInfoField
            End Get
            Set
                Me.keyContactInfoField = value
            End Set
        End Property
        
        Public Property EventRequirementInfo() As RFPEventRequirementInfo
            Get
                Return Me.eventRequirementInfoField
            End Get
            Set
                Me.eventRequirementInfoField = value
            End Set
        End Property
        
        Public Property SleepRoomInfo() As RFPSleepRoomInfo
            Get
                Return Me.sleepRoomInfoField
            End Get
            Set
                Me.sleepRoomInfoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like AlternateDates, items are written as repeated &lt;AttachmentDetail&gt; elements
        ''' with no wrapper. Items that are Nothing inside the array are skipped on output.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("AttachmentDetail")>  _
        Public Property AttachmentDetail() As RFPAttachmentDetail()
            Get
                Return Me.attachmentDetailField
            End Get
            Set
                Me.attachmentDetailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Questions follow the same flat layout. Items are read back in document order, so the
        ''' array order matches the order of the elements received.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("QuestionDetail")>  _
        Public Property QuestionDetail() As RFPQuestionDetail()
            Get
                Return Me.questionDetailField
            End Get
            Set
                Me.questionDetailField = value
            End Set
        End Property
        
        Public Property DinnerInfo() As RFPDinnerInfo
            Get
                Return Me.dinnerInfoField
            End Get
            Set
                Me.dinnerInfoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Supplier entries are flat &lt;SupplierDetail&gt; elements; the RFP keeps only the array
        ''' reference and applies no rule about duplicates or count.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("SupplierDetail")>  _
        Public Property SupplierDetail() As RFPSupplierDetail()
            Get
                Return Me.supplierDetailField
            End Get
            Set
                Me.supplierDetailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The property shares its name with its item type. In the As clause the name binds to the
        ''' type, and each item becomes a &lt;ContractedDataDetail&gt; element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ContractedDataDetail")>  _
        Public Property ContractedDataDetail() As ContractedDataDetail()
            Get
                Return Me.contractedDataDetailField
            End Get
            Set
                Me.contractedDataDetailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' User visibility entries and the group entries below are independent arrays; nothing here
        ''' keeps them consistent with each other or with the supplier list.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("UserVisibilityDetail")>  _
        Public Property UserVisibilityDetail() As UserDetail()
            Get
                Return Me.userVisibilityDetailField
            End Get
            Set
                Me.userVisibilityDetailField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("UserGroupVisibilityDetail")>  _
        Public Property UserGroupVisibilityDetail() As UserGroupDetail()
            Get
                Return Me.userGroupVisibilityDetailField
            End Get
            Set
                Me.userGroupVisibilityDetailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Custom field entries serialize as repeated &lt;CustomFieldDetail&gt; elements, the last
        ''' of the element-mapped members, so they are written after all the other child elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("CustomFieldDetail")>  _
        Public Property CustomFieldDetail() As CustomFieldDetail()
            Get
                Return Me.customFieldDetailField
            End Get
            Set
                Me.customFieldDetailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' From here on every member is an attribute on the RFP element itself, and attributes are
        ''' written before any child element whatever their declaration order.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RFPType() As String
            Get
                Return Me.rFPTypeField
            End Get
            Set
                Me.rFPTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The status is a free string; no enumeration guards it, so any spelling the service sends
        ''' is stored as is and any value set here is sent unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RFPStatus() As String
            Get
                Return Me.rFPStatusField
            End Get
            Set
                Me.rFPStatusField = value
            End Set
        End Property
        
        ''' <summary>
        ''' RFPCode, RFPName, EventId, EventCode and EventTitle below are plain string attributes; a
        ''' Nothing value omits the attribute and no format is checked.
        ''' </summary>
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
        Public Property EventId() As String
            Get
                Return Me.eventIdField
            End Get
            Set
                Me.eventIdField = value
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
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventTitle() As String
            Get
                Return Me.eventTitleField
            End Get
            Set
                Me.eventTitleField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as an xs:dateTime using the value's Kind: a Utc value gets a "Z" suffix, a Local
        ''' value gets its offset, and an Unspecified value gets neither. The value is written only
        ''' when ResponseDueDateSpecified is True.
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
        ''' XmlIgnore keeps the flag itself out of the XML. On deserialization the serializer sets
        ''' it to True when the attribute is present, so a False after reading means the service did
        ''' not send a due date.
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
        ''' DecisionDate, AwardedDate and CancelledDate follow the same date-plus-flag rule. Setting
        ''' the date alone is not enough; the matching Specified property must also be set to True
        ''' for the value to be sent.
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
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DecisionDateSpecified() As Boolean
            Get
                Return Me.decisionDateFieldSpecified
            End Get
            Set
                Me.decisionDateFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AwardedDate() As Date
            Get
                Return Me.awardedDateField
            End Get
            Set
                Me.awardedDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AwardedDateSpecified() As Boolean
            Get
                Return Me.awardedDateFieldSpecified
            End Get
            Set
                Me.awardedDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' No code here ties CancelledDate to CancelReason or RFPStatus; each is set and serialized
        ''' on its own.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CancelledDate() As Date
            Get
                Return Me.cancelledDateField
            End Get
            Set
                Me.cancelledDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CancelledDateSpecified() As Boolean
            Get
                Return Me.cancelledDateFieldSpecified
            End Get
            Set
                Me.cancelledDateFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CancelReason() As String
            Get
                Return Me.cancelReasonField
            End Get
            Set
                Me.cancelReasonField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CancelReasonComments() As String
            Get
                Return Me.cancelReasonCommentsField
            End Get
            Set
                Me.cancelReasonCommentsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean attributes are written as "true" or "false", and only while
        ''' MultiAwardedSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property MultiAwarded() As Boolean
            Get
                Return Me.multiAwardedField
            End Get
            Set
                Me.multiAwardedField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MultiAwardedSpecified() As Boolean
            Get
                Return Me.multiAwardedFieldSpecified
            End Get
            Set
                Me.multiAwardedFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The currency is an unvalidated string; it has no effect on how CommissionRate or Rebate
        ''' are stored or written.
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
        Public Property RFPDescription() As String
            Get
                Return Me.rFPDescriptionField
            End Get
            Set
                Me.rFPDescriptionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property DecisionFactors() As String
            Get
                Return Me.decisionFactorsField
            End Get
            Set
                Me.decisionFactorsField = value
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
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CommissionableSpecified() As Boolean
            Get
                Return Me.commissionableFieldSpecified
            End Get
            Set
                Me.commissionableFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Doubles are written culture-invariantly by the XML conversion, so 12.5 appears as "12.5"
        ''' even where the local decimal separator is a comma.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CommissionRate() As Double
            Get
                Return Me.commissionRateField
            End Get
            Set
                Me.commissionRateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be True for CommissionRate to be written; reading sets it when the attribute
        ''' arrives, independently of Commissionable.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CommissionRateSpecified() As Boolean
            Get
                Return Me.commissionRateFieldSpecified
            End Get
            Set
                Me.commissionRateFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property InternalNote() As String
            Get
                Return Me.internalNoteField
            End Get
            Set
                Me.internalNoteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like every Boolean here, the value counts only alongside its Specified flag: True with
        ''' the flag False writes nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ReceivePackageRatesResponse() As Boolean
            Get
                Return Me.receivePackageRatesResponseField
            End Get
            Set
                Me.receivePackageRatesResponseField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ReceivePackageRatesResponseSpecified() As Boolean
            Get
                Return Me.receivePackageRatesResponseFieldSpecified
            End Get
            Set
                Me.receivePackageRatesResponseFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' CreatedDate and LastModifiedDate are ordinary date-plus-flag pairs; nothing here fills
        ''' them in automatically, so they carry only what was set or read.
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
        Public Property Archived() As Boolean
            Get
                Return Me.archivedField
            End Get
            Set
                Me.archivedField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ArchivedSpecified() As Boolean
            Get
                Return Me.archivedFieldSpecified
            End Get
            Set
                Me.archivedFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' CreatedBy and LastModifiedBy are plain strings with no link to the date members beside
        ''' them.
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
        
        ''' <summary>
        ''' QuickRFP, CityWideFlag and AcceptRebates below each need their Specified flag set to
        ''' True before their value is sent.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property QuickRFP() As Boolean
            Get
                Return Me.quickRFPField
            End Get
            Set
                Me.quickRFPField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property QuickRFPSpecified() As Boolean
            Get
                Return Me.quickRFPFieldSpecified
            End Get
            Set
                Me.quickRFPFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CityWideFlag() As Boolean
            Get
                Return Me.cityWideFlagField
            End Get
            Set
                Me.cityWideFlagField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CityWideFlagSpecified() As Boolean
            Get
                Return Me.cityWideFlagFieldSpecified
            End Get
            Set
                Me.cityWideFlagFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AcceptRebates() As Boolean
            Get
                Return Me.acceptRebatesField
            End Get
            Set
                Me.acceptRebatesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AcceptRebatesSpecified() As Boolean
            Get
                Return Me.acceptRebatesFieldSpecified
            End Get
            Set
                Me.acceptRebatesFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType "integer" marks the attribute as an XML integer, but the value stays a String:
        ''' a value such as "15" is stored and written as those characters, and no numeric check
        ''' happens in this class.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property Rebate() As String
            Get
                Return Me.rebateField
            End Get
            Set
                Me.rebateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' RebateType is independent of Rebate; either one may be set or left Nothing without
        ''' affecting the other.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RebateType() As String
            Get
                Return Me.rebateTypeField
            End Get
            Set
                Me.rebateTypeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Extends the shared event fields of BaseRFPEventInfo with a list of past-event history
    ''' entries of the RFPEventHistoryDetail kind.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class RFPEventInfo
        Inherits BaseRFPEventInfo
        
        ''' <summary>
        ''' Holds the array reference as given; Nothing means no history elements are written.
        ''' </summary>
        Private eventHistoryDetailField() As RFPEventHistoryDetail
        
        ''' <summary>
        ''' Items are written as repeated &lt;EventHistoryDetail&gt; elements. SupplierRFPEventInfo
        ''' uses the same element name with a different item type, so the enclosing object's type
        ''' decides which class each element is read into.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("EventHistoryDetail")>  _
        Public Property EventHistoryDetail() As RFPEventHistoryDetail()
            Get
                Return Me.eventHistoryDetailField
            End Get
            Set
                Me.eventHistoryDetailField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Adds a note and a spend figure on top of the venue, location and count attributes inherited
    ''' from BaseRFPEventHistoryDetail; base attributes are written before these.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class RFPEventHistoryDetail
        Inherits BaseRFPEventHistoryDetail
        
        Private eventHistoryNoteField As String
        
        ''' <summary>
        ''' The spend is a plain string, not a number, so no currency or decimal format is applied
        ''' or checked here.
        ''' </summary>
        Private foodAndBeverageSpendField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventHistoryNote() As String
            Get
                Return Me.eventHistoryNoteField
            End Get
            Set
                Me.eventHistoryNoteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property FoodAndBeverageSpend() As String
            Get
                Return Me.foodAndBeverageSpendField
            End Get
            Set
                Me.foodAndBeverageSpendField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' XmlInclude tells the serializer about both subclasses, so a derived instance placed in a
    ''' slot typed as this base is written with an xsi:type marker and read back as that subclass
    ''' instead of failing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SupplierRFPEventHistoryDetail)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RFPEventHistoryDetail))>  _
    Public Class BaseRFPEventHistoryDetail
        
        Private venueNameField As String
        
        Private cityField As String
        
        Private stateField As String
        
        Private stateCodeField As String
        
        ''' <summary>
        ''' This "date" is a string, not a Date, so it needs no Specified flag: Nothing already
        ''' omits it, and whatever text arrives is kept without parsing.
        ''' </summary>
        Private dateField As String
        
        Private attendeesField As String
        
        Private roomBlockField As String
        
        Private roomPickupField As String
        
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
        ''' Date is a VB keyword, so the name is bracketed; the XML attribute is still named "Date"
        ''' and carries a string, not an xs:dateTime.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property [Date]() As String
            Get
                Return Me.dateField
            End Get
            Set
                Me.dateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Attendees, RoomBlock and RoomPickup are XML integers held as strings, so values such as
        ''' "250" pass through unparsed and nothing relates pickup to block.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property Attendees() As String
            Get
                Return Me.attendeesField
            End Get
            Set
                Me.attendeesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property RoomBlock() As String
            Get
                Return Me.roomBlockField
            End Get
            Set
                Me.roomBlockField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property RoomPickup() As String
            Get
                Return Me.roomPickupField
            End Get
            Set
                Me.roomPickupField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Adds no members; it writes the same attributes as its base and differs only in its XML type
    ''' name, which is what SupplierRFPEventInfo's history array expects.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class SupplierRFPEventHistoryDetail
        Inherits BaseRFPEventHistoryDetail
        
    End Class
    
    ''' <summary>
    ''' Common event fields shared by the two event-info variants. XmlInclude lets a derived object
    ''' stored in a base-typed slot keep its concrete type when serialized.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RFPEventInfo)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SupplierRFPEventInfo))>  _
    Public Class BaseRFPEventInfo
        
        Private eventNameField As String
        
        Private eventTypeField As String
        
        Private referenceNumberField As String
        
        ''' <summary>
        ''' The start and end dates and the four alternate dates below each use the same
        ''' date-plus-flag pairing; an unset Date is Date.MinValue and is written only when its flag
        ''' is True.
        ''' </summary>
        Private eventStartDateField As Date
        
        Private eventStartDateFieldSpecified As Boolean
        
        Private eventEndDateField As Date
        
        Private eventEndDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Stored as a string although declared an XML integer; the class never converts it to a
        ''' number.
        ''' </summary>
        Private totalAttendeesField As String
        
        Private repeatEventField As Boolean
        
        Private repeatEventFieldSpecified As Boolean
        
        ''' <summary>
        ''' Decimal keeps an exact figure; for example a budget of 2500.50 is written
        ''' culture-invariantly as "2500.50" when TotalBudgetSpecified is True.
        ''' </summary>
        Private totalBudgetField As Decimal
        
        Private totalBudgetFieldSpecified As Boolean
        
        Private totalMeetingSpaceField As String
        
        ''' <summary>
        ''' Two fixed pairs of alternate start and end dates live here, separate from the open-ended
        ''' AlternateDates array on RFP; nothing keeps the two sources in step.
        ''' </summary>
        Private alternateStartDate1Field As Date
        
        Private alternateStartDate1FieldSpecified As Boolean
        
        Private alternateEndDate1Field As Date
        
        Private alternateEndDate1FieldSpecified As Boolean
        
        Private alternateStartDate2Field As Date
        
        Private alternateStartDate2FieldSpecified As Boolean
        
        Private alternateEndDate2Field As Date
        
        Private alternateEndDate2FieldSpecified As Boolean
        
        Private largestMeetingRoomField As String
        
        Private contractSignatureLocationField As String
        
        Private businessObjectivesField As String
        
        Private destinationsUnderConsiderationField As String
        
        Private additionalInformationField As String
        
        Private concessionsField As String
        
        Private billingInformationField As String
        
        ''' <summary>
        ''' Like the other Booleans, False is the default, so the flag is what tells an explicit
        ''' "false" apart from a missing attribute.
        ''' </summary>
        Private flexibleDatesField As Boolean
        
        Private flexibleDatesFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventName() As String
            Get
                Return Me.eventNameField
            End Get
            Set
                Me.eventNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventType() As String
            Get
                Return Me.eventTypeField
            End Get
            Set
                Me.eventTypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ReferenceNumber() As String
            Get
                Return Me.referenceNumberField
            End Get
            Set
                Me.referenceNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No check that EventEndDate falls on or after EventStartDate; both are stored exactly as
        ''' set.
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
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EventStartDateSpecified() As Boolean
            Get
                Return Me.eventStartDateFieldSpecified
            End Get
            Set
                Me.eventStartDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only while EventEndDateSpecified is True; reading sets that flag when the
        ''' attribute is present.
        ''' </summary>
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
        
        ''' <summary>
        ''' The attendee count is a numeric string: "0" and Nothing differ, since Nothing drops the
        ''' attribute and "0" writes it.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property TotalAttendees() As String
            Get
                Return Me.totalAttendeesField
            End Get
            Set
                Me.totalAttendeesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RepeatEvent() As Boolean
            Get
                Return Me.repeatEventField
            End Get
            Set
                Me.repeatEventField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RepeatEventSpecified() As Boolean
            Get
                Return Me.repeatEventFieldSpecified
            End Get
            Set
                Me.repeatEventFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The value is ignored on output unless TotalBudgetSpecified is True, so a budget of 0
        ''' must set the flag to be sent.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property TotalBudget() As Decimal
            Get
                Return Me.totalBudgetField
            End Get
            Set
                Me.totalBudgetField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TotalBudgetSpecified() As Boolean
            Get
                Return Me.totalBudgetFieldSpecified
            End Get
            Set
                Me.totalBudgetFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Meeting space and LargestMeetingRoom below are integer-typed strings, stored without any
        ''' unit or range check.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property TotalMeetingSpace() As String
            Get
                Return Me.totalMeetingSpaceField
            End Get
            Set
                Me.totalMeetingSpaceField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Alternate start 1 pairs with alternate end 1 by name only; each half has its own flag
        ''' and can be sent without the other.
        ''' </summary>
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
        
        ''' <summary>
        ''' The second alternate pair follows the same rules as the first; nothing orders it against
        ''' the first pair or the main dates.
        ''' </summary>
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
        
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property LargestMeetingRoom() As String
            Get
                Return Me.largestMeetingRoomField
            End Get
            Set
                Me.largestMeetingRoomField = value
            End Set
        End Property
        
        ''' <summary>
        ''' ContractSignatureLocation through BillingInformation are free-text attributes; Nothing
        ''' omits each one independently.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ContractSignatureLocation() As String
            Get
                Return Me.contractSignatureLocationField
            End Get
            Set
                Me.contractSignatureLocationField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property BusinessObjectives() As String
            Get
                Return Me.businessObjectivesField
            End Get
            Set
                Me.businessObjectivesField = value
            End Set
        End Property
        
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
        Public Property AdditionalInformation() As String
            Get
                Return Me.additionalInformationField
            End Get
            Set
                Me.additionalInformationField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Concessions() As String
            Get
                Return Me.concessionsField
            End Get
            Set
                Me.concessionsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property BillingInformation() As String
            Get
                Return Me.billingInformationField
            End Get
            Set
                Me.billingInformationField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sent only when FlexibleDatesSpecified is True; nothing here checks it against the
        ''' alternate dates.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property FlexibleDates() As Boolean
            Get
                Return Me.flexibleDatesField
            End Get
            Set
                Me.flexibleDatesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FlexibleDatesSpecified() As Boolean
            Get
                Return Me.flexibleDatesFieldSpecified
            End Get
            Set
                Me.flexibleDatesFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Supplier-facing counterpart of RFPEventInfo: the same base fields, but its history items are
    ''' SupplierRFPEventHistoryDetail, which lacks the note and spend attributes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class SupplierRFPEventInfo
        Inherits BaseRFPEventInfo
        
        ''' <summary>
        ''' Stores the array reference as given, so a caller that keeps the array can change the
        ''' history later.
        ''' </summary>
        Private eventHistoryDetailField() As SupplierRFPEventHistoryDetail
        
        ''' <summary>
        ''' Uses the same &lt;EventHistoryDetail&gt; element name as RFPEventInfo; the item type,
        ''' and so which attributes are read, depends on which event-info class encloses it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("EventHistoryDetail")>  _
        Public Property EventHistoryDetail() As SupplierRFPEventHistoryDetail()
            Get
                Return Me.eventHistoryDetailField
            End Get
            Set
                Me.eventHistoryDetailField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Adds no members to AlternateDates; it exists as the item type of RFP.AlternateDates and
    ''' serializes exactly the base attributes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class RFPAlternateDate
        Inherits AlternateDates
        
    End Class
    
    ''' <summary>
    ''' One alternate date range: a day number, a start and end date each guarded by a Specified
    ''' flag, and free-text notes. XmlInclude lets an RFPAlternateDate held in an AlternateDates
    ''' slot keep its type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RFPAlternateDate))>  _
    Public Class AlternateDates
        
        ''' <summary>
        ''' Declared an XML integer but held as a string, so the day number is neither parsed nor
        ''' checked against the dates.
        ''' </summary>
        Private dayNumberField As String
        
        ''' <summary>
        ''' Unset, the start holds Date.MinValue, and it is written only when StartDateSpecified is
        ''' True.
        ''' </summary>
        Private startDateField As Date
        
        Private startDateFieldSpecified As Boolean
        
        Private endDateField As Date
        
        Private endDateFieldSpecified As Boolean
        
        Private notesField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property DayNumber() As String
            Get
                Return Me.dayNumberField
            End Get
            Set
                Me.dayNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StartDate() As Date
            Get
                Return Me.startDateField
            End Get
            Set
                Me.startDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set by the serializer when the StartDate attribute is read; a caller building a range
        ''' must set it to True, or the start date is not sent.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property StartDateSpecified() As Boolean
            Get
                Return Me.startDateFieldSpecified
            End Get
            Set
                Me.startDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' No rule keeps EndDate on or after StartDate; both are stored as given.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EndDate() As Date
            Get
                Return Me.endDateField
            End Get
            Set
                Me.endDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be True for EndDate to be written; reading sets it only when the attribute arrives.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EndDateSpecified() As Boolean
            Get
                Return Me.endDateFieldSpecified
            End Get
            Set
                Me.endDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Free text, left out of the XML when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Notes() As String
            Get
                Return Me.notesField
            End Get
            Set
                Me.notesField = value
            End Set
        End Property
    End Class
    
End Namespace
