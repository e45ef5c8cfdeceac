' Describes request-for-proposal, supplier, contract, sleeping-room, user, user-group and approver
' records as XML data contracts that System.Xml.Serialization maps to and from messages in a
' remote SOAP schema namespace. Every property only reads or writes its own private backing field,
' so nothing here validates, converts or computes a value. Every value-type attribute has a
' companion XmlIgnore'd Specified flag: the serializer reads the flag before writing the attribute
' and sets it after reading one, so a caller must raise the flag whenever it assigns a value that
' should be sent. SupplierDetail is the base of RFPSupplierDetail and SupplierRFPInfoDetail, and
' ContractedDataDetail nests SleepingRoomDetail and AttachmentDetail arrays as child elements.
Namespace ws_CVENT
''' <summary>
''' Every class in this namespace carries the same attribute set. Serializable permits runtime
''' serialization of instances, DebuggerStepThrough makes the debugger step over these simple
''' accessors, and DesignerCategory("code") opens the file in the code view rather than a designer.
''' XmlType places the type in the remote schema namespace, so element names and any xsi:type values
''' are qualified with it; changing that namespace stops the serializer from matching the service's
''' messages.
''' </summary>
<System.SerializableAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>
Public Class RFPDinnerInfo

    ''' <summary>
    ''' Backing store for the dinner start. A Date can never be Nothing, so the Specified flag that
    ''' follows is the only way to tell "no start given" apart from the Date default.
    ''' </summary>
    Private dinnerStartDateField As Date

    ''' <summary>
    ''' Raised by the serializer when a DinnerStartDate attribute is read; it stays False when the
    ''' attribute is absent, and then the field above holds only the minimum Date value.
    ''' </summary>
    Private dinnerStartDateFieldSpecified As Boolean

    Private dinnerEndDateField As Date

    Private dinnerEndDateFieldSpecified As Boolean

    ''' <summary>
    ''' Kept as a String even though the XML type is xs:integer, so no numeric range limits the
    ''' count and an absent attribute simply leaves Nothing; that is why no Specified flag exists
    ''' for it.
    ''' </summary>
    Private dinnerAttendeesField As String

    ''' <summary>
    ''' Decimal holds the amount exactly as read, including its scale, so text such as 1250.50
    ''' round-trips to the same digits without the binary rounding a Double could add.
    ''' </summary>
    Private dinnerFoodAndBeverageField As Decimal

    Private dinnerFoodAndBeverageFieldSpecified As Boolean

    Private dinnerContractSignatureLocationField As String

    Private dinnerAdditionalInformationField As String

    ''' <summary>
    ''' A plain Boolean cannot record "not stated", which is why a Specified flag follows it.
    ''' </summary>
    Private dinnerPrivateRoomField As Boolean

    Private dinnerPrivateRoomFieldSpecified As Boolean

    Private dinnerAVRequirementsField As String

    Private dinnerAlcoholPolicyField As String

    Private dinnerSpecialNeedsField As String

    ''' <summary>
    ''' Written as an xs:dateTime attribute. The offset part depends on the value's Kind: a Utc
    ''' value ends in Z, a Local value carries the machine's offset, and an Unspecified value
    ''' carries none, so assign values with a deliberate Kind.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property DinnerStartDate() As Date
        Get
            Return Me.dinnerStartDateField
        End Get
        Set(ByVal value As Date)
            Me.dinnerStartDateField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlSerializer looks for a Boolean named after the property plus Specified. When it is False,
    ''' DinnerStartDate is left out of the output; when reading, it is set True if the attribute was
    ''' present. XmlIgnore keeps the flag itself out of the XML. Example: assign a start time but
    ''' leave this False, and the message carries no DinnerStartDate at all.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property DinnerStartDateSpecified() As Boolean
        Get
            Return Me.dinnerStartDateFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.dinnerStartDateFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Paired with DinnerEndDateSpecified in the same way as the start. Nothing here checks that
    ''' the end falls after the start, so ordering rests with whoever fills the object.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property DinnerEndDate() As Date
        Get
            Return Me.dinnerEndDateField
        End Get
        Set(ByVal value As Date)
            Me.dinnerEndDateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property DinnerEndDateSpecified() As Boolean
        Get
            Return Me.dinnerEndDateFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.dinnerEndDateFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' DataType integer marks the text as xs:integer in the XML. These accessors do no parsing or
    ''' range check, so keep the value in whole-number form such as "25"; Nothing means the
    ''' attribute is omitted.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>
    Public Property DinnerAttendees() As String
        Get
            Return Me.dinnerAttendeesField
        End Get
        Set(ByVal value As String)
            Me.dinnerAttendeesField = value
        End Set
    End Property

    ''' <summary>
    ''' Stored whatever the flag says. Example: setting 1500 while DinnerFoodAndBeverageSpecified
    ''' stays False sends nothing; setting the flag True writes DinnerFoodAndBeverage="1500" with a
    ''' period as the decimal separator regardless of the thread culture.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property DinnerFoodAndBeverage() As Decimal
        Get
            Return Me.dinnerFoodAndBeverageField
        End Get
        Set(ByVal value As Decimal)
            Me.dinnerFoodAndBeverageField = value
        End Set
    End Property

    ''' <summary>
    ''' After reading, False here means the amount above is only the Decimal default of zero, not a
    ''' zero that came from the message.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property DinnerFoodAndBeverageSpecified() As Boolean
        Get
            Return Me.dinnerFoodAndBeverageFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.dinnerFoodAndBeverageFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' String attributes need no flag: a Nothing value is left out of the output, while an empty
    ''' string is still written as an empty attribute, so the two are not interchangeable.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property DinnerContractSignatureLocation() As String
        Get
            Return Me.dinnerContractSignatureLocationField
        End Get
        Set(ByVal value As String)
            Me.dinnerContractSignatureLocationField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property DinnerAdditionalInformation() As String
        Get
            Return Me.dinnerAdditionalInformationField
        End Get
        Set(ByVal value As String)
            Me.dinnerAdditionalInformationField = value
        End Set
    End Property

    ''' <summary>
    ''' Example: with DinnerPrivateRoomSpecified False the attribute is omitted even though this
    ''' field is False; with the flag True a False value is written explicitly as "false", so an
    ''' explicit "no" and "not stated" stay distinct in the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property DinnerPrivateRoom() As Boolean
        Get
            Return Me.dinnerPrivateRoomField
        End Get
        Set(ByVal value As Boolean)
            Me.dinnerPrivateRoomField = value
        End Set
    End Property

    ''' <summary>
    ''' Check this before trusting DinnerPrivateRoom after deserialization; False here means the
    ''' attribute was missing and DinnerPrivateRoom holds only its default.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property DinnerPrivateRoomSpecified() As Boolean
        Get
            Return Me.dinnerPrivateRoomFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.dinnerPrivateRoomFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' DinnerAVRequirements, DinnerAlcoholPolicy and DinnerSpecialNeeds are free text passed
    ''' through unchanged; any format they follow is set only by whoever fills them.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property DinnerAVRequirements() As String
        Get
            Return Me.dinnerAVRequirementsField
        End Get
        Set(ByVal value As String)
            Me.dinnerAVRequirementsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property DinnerAlcoholPolicy() As String
        Get
            Return Me.dinnerAlcoholPolicyField
        End Get
        Set(ByVal value As String)
            Me.dinnerAlcoholPolicyField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property DinnerSpecialNeeds() As String
        Get
            Return Me.dinnerSpecialNeedsField
        End Get
        Set(ByVal value As String)
            Me.dinnerSpecialNeedsField = value
        End Set
    End Property
End Class

''' <summary>
''' Supplier record extended with venue, contact, preference and bid-timeline attributes. Its own
''' attributes are written on the same element as the inherited SupplierDetail ones, and because the
''' base lists it with XmlInclude it can stand wherever a SupplierDetail is declared, identified on
''' the wire by xsi:type.
''' </summary>
<System.SerializableAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>
Public Class RFPSupplierDetail
    Inherits BelreNo.ws_CVENT.SupplierDetail

    ''' <summary>
    ''' Passed through as plain text; this class does not interpret its content.
    ''' </summary>
    Private internalNoteField As String

    Private venueBrandField As String

    Private venueChainField As String

    ''' <summary>
    ''' Preference value paired with the next field, so an unstated preference is omitted from the
    ''' output rather than sent as false.
    ''' </summary>
    Private preferredField As Boolean

    Private preferredFieldSpecified As Boolean

    ''' <summary>
    ''' Phone numbers are plain strings with no format check, so any spacing or punctuation the
    ''' caller uses is kept as is.
    ''' </summary>
    Private mainPhoneField As String

    Private salesPhoneField As String

    ''' <summary>
    ''' Three date pairs follow for bid received, last response and RFP sent; each date is written
    ''' only when its own flag is True, and one flag says nothing about the others.
    ''' </summary>
    Private bidReceivedDateField As Date

    Private bidReceivedDateFieldSpecified As Boolean

    Private lastResponseDateField As Date

    Private lastResponseDateFieldSpecified As Boolean

    Private rFPSentDateField As Date

    Private rFPSentDateFieldSpecified As Boolean

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property InternalNote() As String
        Get
            Return Me.internalNoteField
        End Get
        Set(ByVal value As String)
            Me.internalNoteField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property VenueBrand() As String
        Get
            Return Me.venueBrandField
        End Get
        Set(ByVal value As String)
            Me.venueBrandField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property VenueChain() As String
        Get
            Return Me.venueChainField
        End Get
        Set(ByVal value As String)
            Me.venueChainField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property Preferred() As Boolean
        Get
            Return Me.preferredField
        End Get
        Set(ByVal value As Boolean)
            Me.preferredField = value
        End Set
    End Property

    ''' <summary>
    ''' When reading, False here means Preferred holds only the Boolean default rather than an
    ''' answer from the message.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property PreferredSpecified() As Boolean
        Get
            Return Me.preferredFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.preferredFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property MainPhone() As String
        Get
            Return Me.mainPhoneField
        End Get
        Set(ByVal value As String)
            Me.mainPhoneField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property SalesPhone() As String
        Get
            Return Me.salesPhoneField
        End Get
        Set(ByVal value As String)
            Me.salesPhoneField = value
        End Set
    End Property

    ''' <summary>
    ''' A bid date assigned without raising BidReceivedDateSpecified is kept in memory but never
    ''' reaches the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property BidReceivedDate() As Date
        Get
            Return Me.bidReceivedDateField
        End Get
        Set(ByVal value As Date)
            Me.bidReceivedDateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property BidReceivedDateSpecified() As Boolean
        Get
            Return Me.bidReceivedDateFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.bidReceivedDateFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Declared again, separately, in SupplierRFPInfoDetail; the two are unrelated members, so code
    ''' holding a SupplierDetail reference cannot reach either without a cast to the subclass.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property LastResponseDate() As Date
        Get
            Return Me.lastResponseDateField
        End Get
        Set(ByVal value As Date)
            Me.lastResponseDateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property LastResponseDateSpecified() As Boolean
        Get
            Return Me.lastResponseDateFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.lastResponseDateFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' RFPSentDate sits beside the inherited RFPLastSentDate; the two are independent fields, both
    ''' can appear on the same element, and each is governed by its own flag.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property RFPSentDate() As Date
        Get
            Return Me.rFPSentDateField
        End Get
        Set(ByVal value As Date)
            Me.rFPSentDateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property RFPSentDateSpecified() As Boolean
        Get
            Return Me.rFPSentDateFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.rFPSentDateFieldSpecified = value
        End Set
    End Property
End Class

''' <summary>
''' Base supplier record. The two XmlInclude attributes register RFPSupplierDetail and
''' SupplierRFPInfoDetail with the serializer, so a SupplierDetail-typed member can hold either
''' subclass: on output an xsi:type attribute names the actual type, and on input that attribute
''' picks which class is created. Removing an XmlInclude makes serializing that subclass through a
''' base-typed reference fail with InvalidOperationException.
''' </summary>
<System.SerializableAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RFPSupplierDetail)),
 System.Xml.Serialization.XmlIncludeAttribute(GetType(SupplierRFPInfoDetail)),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>
Public Class SupplierDetail

    ''' <summary>
    ''' Identifiers are strings, so they are stored and compared exactly as text; no numeric or GUID
    ''' form is assumed or checked.
    ''' </summary>
    Private proposalIdField As String

    Private venueIdField As String

    Private venueNameField As String

    Private venueCodeField As String

    Private venueTypeField As String

    Private venueCityField As String

    Private venueMMAField As String

    ''' <summary>
    ''' Status is free text rather than an enum, so an unfamiliar status value in a message is kept
    ''' on read instead of causing a deserialization error.
    ''' </summary>
    Private statusField As String

    ''' <summary>
    ''' RFPLastSentDate, RFPViewedDate and RFPLastViewedDate each have their own flag; after
    ''' deserialization check the matching flag before using a date, since an absent attribute
    ''' leaves the Date at its minimum value.
    ''' </summary>
    Private rFPLastSentDateField As Date

    Private rFPLastSentDateFieldSpecified As Boolean

    Private rFPViewedDateField As Date

    Private rFPViewedDateFieldSpecified As Boolean

    Private rFPLastViewedDateField As Date

    Private rFPLastViewedDateFieldSpecified As Boolean

    Private responseReasonField As String

    Private responseReasonCommentField As String

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property ProposalId() As String
        Get
            Return Me.proposalIdField
        End Get
        Set(ByVal value As String)
            Me.proposalIdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property VenueId() As String
        Get
            Return Me.venueIdField
        End Get
        Set(ByVal value As String)
            Me.venueIdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property VenueName() As String
        Get
            Return Me.venueNameField
        End Get
        Set(ByVal value As String)
            Me.venueNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property VenueCode() As String
        Get
            Return Me.venueCodeField
        End Get
        Set(ByVal value As String)
            Me.venueCodeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property VenueType() As String
        Get
            Return Me.venueTypeField
        End Get
        Set(ByVal value As String)
            Me.venueTypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property VenueCity() As String
        Get
            Return Me.venueCityField
        End Get
        Set(ByVal value As String)
            Me.venueCityField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property VenueMMA() As String
        Get
            Return Me.venueMMAField
        End Get
        Set(ByVal value As String)
            Me.venueMMAField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property Status() As String
        Get
            Return Me.statusField
        End Get
        Set(ByVal value As String)
            Me.statusField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property RFPLastSentDate() As Date
        Get
            Return Me.rFPLastSentDateField
        End Get
        Set(ByVal value As Date)
            Me.rFPLastSentDateField = value
        End Set
    End Property

    ''' <summary>
    ''' Leave this False to keep RFPLastSentDate out of the output even when the field holds a date.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property RFPLastSentDateSpecified() As Boolean
        Get
            Return Me.rFPLastSentDateFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.rFPLastSentDateFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property RFPViewedDate() As Date
        Get
            Return Me.rFPViewedDateField
        End Get
        Set(ByVal value As Date)
            Me.rFPViewedDateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property RFPViewedDateSpecified() As Boolean
        Get
            Return Me.rFPViewedDateFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.rFPViewedDateFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' RFPLastViewedDate and RFPViewedDate are separate attributes; nothing here orders them or
    ''' copies one into the other.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property RFPLastViewedDate() As Date
        Get
            Return Me.rFPLastViewedDateField
        End Get
        Set(ByVal value As Date)
            Me.rFPLastViewedDateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property RFPLastViewedDateSpecified() As Boolean
        Get
            Return Me.rFPLastViewedDateFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.rFPLastViewedDateFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' ResponseReason and ResponseReasonComment are independent strings; either may be Nothing and
    ''' is then simply omitted from the element.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property ResponseReason() As String
        Get
            Return Me.responseReasonField
        End Get
        Set(ByVal value As String)
            Me.responseReasonField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property ResponseReasonComment() As String
        Get
            Return Me.responseReasonCommentField
        End Get
        Set(ByVal value As String)
            Me.responseReasonCommentField = value
        End Set
    End Property
End Class

''' <summary>
''' Supplier variant carrying received and sent dates, a last-response date, a source identifier and
''' an archived value. It shares the SupplierDetail base with RFPSupplierDetail but declares its own
''' LastResponseDate pair instead of sharing that class's one, and the base's XmlInclude lets it
''' travel through a SupplierDetail reference.
''' </summary>
<System.SerializableAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>
Public Class SupplierRFPInfoDetail
    Inherits BelreNo.ws_CVENT.SupplierDetail

    ''' <summary>
    ''' Dates here follow the same value-plus-flag pattern; each flag is independent of the others.
    ''' </summary>
    Private rFPReceivedDateField As Date

    Private rFPReceivedDateFieldSpecified As Boolean

    Private bidSentDateField As Date

    Private bidSentDateFieldSpecified As Boolean

    Private lastResponseDateField As Date

    Private lastResponseDateFieldSpecified As Boolean

    ''' <summary>
    ''' Source identifier kept as an unchecked string.
    ''' </summary>
    Private sourceIdField As String

    ''' <summary>
    ''' Archived and its flag give three states: flag False means not stated, flag True with False
    ''' writes Archived="false", and flag True with True writes Archived="true".
    ''' </summary>
    Private archivedField As Boolean

    Private archivedFieldSpecified As Boolean

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property RFPReceivedDate() As Date
        Get
            Return Me.rFPReceivedDateField
        End Get
        Set(ByVal value As Date)
            Me.rFPReceivedDateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property RFPReceivedDateSpecified() As Boolean
        Get
            Return Me.rFPReceivedDateFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.rFPReceivedDateFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property BidSentDate() As Date
        Get
            Return Me.bidSentDateField
        End Get
        Set(ByVal value As Date)
            Me.bidSentDateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property BidSentDateSpecified() As Boolean
        Get
            Return Me.bidSentDateFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.bidSentDateFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Same name as RFPSupplierDetail.LastResponseDate but a separate member; renaming or retyping
    ''' one does not affect the other.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property LastResponseDate() As Date
        Get
            Return Me.lastResponseDateField
        End Get
        Set(ByVal value As Date)
            Me.lastResponseDateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property LastResponseDateSpecified() As Boolean
        Get
            Return Me.lastResponseDateFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.lastResponseDateFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property SourceId() As String
        Get
            Return Me.sourceIdField
        End Get
        Set(ByVal value As String)
            Me.sourceIdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property Archived() As Boolean
        Get
            Return Me.archivedField
        End Get
        Set(ByVal value As Boolean)
            Me.archivedField = value
        End Set
    End Property

    ''' <summary>
    ''' After reading, False here means the element had no Archived attribute and Archived is only
    ''' its default.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property ArchivedSpecified() As Boolean
        Get
            Return Me.archivedFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.archivedFieldSpecified = value
        End Set
    End Property
End Class

''' <summary>
''' Contracted outcome for one venue: two child-element arrays plus attributes for the event dates,
''' totals, commission and a billing contact. Costs are Doubles and counts are integer-typed
''' strings. None of the totals is derived from the SleepingRoomDetail rows; nothing here sums the
''' rows into them.
''' </summary>
<System.SerializableAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>
Public Class ContractedDataDetail
    ''' <summary>
    ''' Arrays rather than lists: the serializer writes one SleepingRoomDetail or AttachmentDetail
    ''' element per entry with no wrapper element, and a Nothing array writes none. Adding an entry
    ''' to an existing array means allocating a larger one, for example with ReDim Preserve.
    ''' </summary>
    Private sleepingRoomDetailField() As SleepingRoomDetail

    Private attachmentDetailField() As AttachmentDetail

    Private venueCodeField As String

    ''' <summary>
    ''' Whether it was actually stated is held separately in ContractedSpecified.
    ''' </summary>
    Private contractedField As Boolean

    Private contractedFieldSpecified As Boolean

    Private eventStartDateField As Date

    Private eventStartDateFieldSpecified As Boolean

    Private eventEndDateField As Date

    Private eventEndDateFieldSpecified As Boolean

    ''' <summary>
    ''' Currency code as text; the amounts below carry no currency of their own, so this is the only
    ''' currency field on the element.
    ''' </summary>
    Private currencyCodeField As String

    Private referenceIdField As String

    Private additionalInformationField As String

    ''' <summary>
    ''' Declared as xs:integer in the XML, so the rate is expected as a whole number such as "10"; a
    ''' Nothing value leaves the attribute out.
    ''' </summary>
    Private commissionRateField As String

    Private totalAttendeesField As String

    Private totalRoomNightsField As String

    ''' <summary>
    ''' Each Double total is written only when its Specified flag is True. Example: TotalAVCost =
    ''' 2500.75 with TotalAVCostSpecified = True produces TotalAVCost="2500.75"; arithmetic on these
    ''' Doubles can introduce binary rounding that the Decimal in RFPDinnerInfo avoids.
    ''' </summary>
    Private totalAVCostField As Double

    Private totalAVCostFieldSpecified As Boolean

    Private totalFoodAndBeverageCostField As Double

    Private totalFoodAndBeverageCostFieldSpecified As Boolean

    Private totalFoodAndBeverageMinimumField As Double

    Private totalFoodAndBeverageMinimumFieldSpecified As Boolean

    Private concessionsField As String

    ''' <summary>
    ''' TotalContractValue is stored as given; it is not computed from the AV, food and beverage or
    ''' meeting-space totals.
    ''' </summary>
    Private totalContractValueField As Double

    Private totalContractValueFieldSpecified As Boolean

    Private totalMeetingSpaceCostField As Double

    Private totalMeetingSpaceCostFieldSpecified As Boolean

    ''' <summary>
    ''' Billing contact fields are independent optional strings; any left as Nothing are omitted, so
    ''' a partial contact is sent as whatever subset was filled.
    ''' </summary>
    Private billingContactFirstNameField As String

    Private billingContactLastNameField As String

    Private billingContactTitleField As String

    Private billingContactPhoneNumberField As String

    Private billingContactEmailAddressField As String

    Private billingContactFaxField As String

    Private billingContactMobilePhoneField As String

    Private billingContactOrganizationField As String

    Private billingContactOrganizationWebsiteField As String

    Private billingContactAddress1Field As String

    Private billingContactAddress2Field As String

    Private billingContactAddress3Field As String

    Private billingContactCityField As String

    ''' <summary>
    ''' State and StateCode, like Country and CountryCode, are separate attributes; setting one
    ''' never fills the other.
    ''' </summary>
    Private billingContactStateField As String

    Private billingContactStateCodeField As String

    Private billingContactPostalCodeField As String

    Private billingContactCountryField As String

    Private billingContactCountryCodeField As String

    Private billingContactAdditionalInformationField As String

    ''' <summary>
    ''' Contract date with its own flag, independent of the event start and end pairs.
    ''' </summary>
    Private dateContractedField As Date

    Private dateContractedFieldSpecified As Boolean

    ''' <summary>
    ''' The element name matches the type name, so each array entry becomes a repeated
    ''' SleepingRoomDetail child of this element. After reading, the property may be Nothing when no
    ''' rows were present, so check it before indexing or looping over it.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("SleepingRoomDetail")>
    Public Property SleepingRoomDetail() As SleepingRoomDetail()
        Get
            Return Me.sleepingRoomDetailField
        End Get
        Set(ByVal value() As SleepingRoomDetail)
            Me.sleepingRoomDetailField = value
        End Set
    End Property

    ''' <summary>
    ''' Same repeated-child pattern for attachments; the order of entries in the array is the order
    ''' of the elements in the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("AttachmentDetail")>
    Public Property AttachmentDetail() As AttachmentDetail()
        Get
            Return Me.attachmentDetailField
        End Get
        Set(ByVal value() As AttachmentDetail)
            Me.attachmentDetailField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property VenueCode() As String
        Get
            Return Me.venueCodeField
        End Get
        Set(ByVal value As String)
            Me.venueCodeField = value
        End Set
    End Property

    ''' <summary>
    ''' Written only when ContractedSpecified is True; setting Contracted = True on its own produces
    ''' no attribute.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property Contracted() As Boolean
        Get
            Return Me.contractedField
        End Get
        Set(ByVal value As Boolean)
            Me.contractedField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property ContractedSpecified() As Boolean
        Get
            Return Me.contractedFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.contractedFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Event start and end are independent pairs, and no check keeps the end after the start.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property EventStartDate() As Date
        Get
            Return Me.eventStartDateField
        End Get
        Set(ByVal value As Date)
            Me.eventStartDateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property EventStartDateSpecified() As Boolean
        Get
            Return Me.eventStartDateFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.eventStartDateFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property EventEndDate() As Date
        Get
            Return Me.eventEndDateField
        End Get
        Set(ByVal value As Date)
            Me.eventEndDateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property EventEndDateSpecified() As Boolean
        Get
            Return Me.eventEndDateFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.eventEndDateFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property CurrencyCode() As String
        Get
            Return Me.currencyCodeField
        End Get
        Set(ByVal value As String)
            Me.currencyCodeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property ReferenceId() As String
        Get
            Return Me.referenceIdField
        End Get
        Set(ByVal value As String)
            Me.referenceIdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property AdditionalInformation() As String
        Get
            Return Me.additionalInformationField
        End Get
        Set(ByVal value As String)
            Me.additionalInformationField = value
        End Set
    End Property

    ''' <summary>
    ''' CommissionRate, TotalAttendees and TotalRoomNights are integer-typed strings that need no
    ''' Specified flag, because Nothing already means the attribute is absent.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>
    Public Property CommissionRate() As String
        Get
            Return Me.commissionRateField
        End Get
        Set(ByVal value As String)
            Me.commissionRateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>
    Public Property TotalAttendees() As String
        Get
            Return Me.totalAttendeesField
        End Get
        Set(ByVal value As String)
            Me.totalAttendeesField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>
    Public Property TotalRoomNights() As String
        Get
            Return Me.totalRoomNightsField
        End Get
        Set(ByVal value As String)
            Me.totalRoomNightsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property TotalAVCost() As Double
        Get
            Return Me.totalAVCostField
        End Get
        Set(ByVal value As Double)
            Me.totalAVCostField = value
        End Set
    End Property

    ''' <summary>
    ''' Leaving this False after setting TotalAVCost drops the cost from the message without any
    ''' error.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property TotalAVCostSpecified() As Boolean
        Get
            Return Me.totalAVCostFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.totalAVCostFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property TotalFoodAndBeverageCost() As Double
        Get
            Return Me.totalFoodAndBeverageCostField
        End Get
        Set(ByVal value As Double)
            Me.totalFoodAndBeverageCostField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property TotalFoodAndBeverageCostSpecified() As Boolean
        Get
            Return Me.totalFoodAndBeverageCostFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.totalFoodAndBeverageCostFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Minimum spend kept apart from TotalFoodAndBeverageCost; nothing compares the two or enforces
    ''' one against the other.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property TotalFoodAndBeverageMinimum() As Double
        Get
            Return Me.totalFoodAndBeverageMinimumField
        End Get
        Set(ByVal value As Double)
            Me.totalFoodAndBeverageMinimumField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property TotalFoodAndBeverageMinimumSpecified() As Boolean
        Get
            Return Me.totalFoodAndBeverageMinimumFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.totalFoodAndBeverageMinimumFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Concessions are free text passed through unchanged.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property Concessions() As String
        Get
            Return Me.concessionsField
        End Get
        Set(ByVal value As String)
            Me.concessionsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property TotalContractValue() As Double
        Get
            Return Me.totalContractValueField
        End Get
        Set(ByVal value As Double)
            Me.totalContractValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property TotalContractValueSpecified() As Boolean
        Get
            Return Me.totalContractValueFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.totalContractValueFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property TotalMeetingSpaceCost() As Double
        Get
            Return Me.totalMeetingSpaceCostField
        End Get
        Set(ByVal value As Double)
            Me.totalMeetingSpaceCostField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property TotalMeetingSpaceCostSpecified() As Boolean
        Get
            Return Me.totalMeetingSpaceCostFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.totalMeetingSpaceCostFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Names, title and contact numbers below are unchecked strings; formatting is whatever the
    ''' caller supplies.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property BillingContactFirstName() As String
        Get
            Return Me.billingContactFirstNameField
        End Get
        Set(ByVal value As String)
            Me.billingContactFirstNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property BillingContactLastName() As String
        Get
            Return Me.billingContactLastNameField
        End Get
        Set(ByVal value As String)
            Me.billingContactLastNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property BillingContactTitle() As String
        Get
            Return Me.billingContactTitleField
        End Get
        Set(ByVal value As String)
            Me.billingContactTitleField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property BillingContactPhoneNumber() As String
        Get
            Return Me.billingContactPhoneNumberField
        End Get
        Set(ByVal value As String)
            Me.billingContactPhoneNumberField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property BillingContactEmailAddress() As String
        Get
            Return Me.billingContactEmailAddressField
        End Get
        Set(ByVal value As String)
            Me.billingContactEmailAddressField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property BillingContactFax() As String
        Get
            Return Me.billingContactFaxField
        End Get
        Set(ByVal value As String)
            Me.billingContactFaxField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property BillingContactMobilePhone() As String
        Get
            Return Me.billingContactMobilePhoneField
        End Get
        Set(ByVal value As String)
            Me.billingContactMobilePhoneField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property BillingContactOrganization() As String
        Get
            Return Me.billingContactOrganizationField
        End Get
        Set(ByVal value As String)
            Me.billingContactOrganizationField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property BillingContactOrganizationWebsite() As String
        Get
            Return Me.billingContactOrganizationWebsiteField
        End Get
        Set(ByVal value As String)
            Me.billingContactOrganizationWebsiteField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property BillingContactAddress1() As String
        Get
            Return Me.billingContactAddress1Field
        End Get
        Set(ByVal value As String)
            Me.billingContactAddress1Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property BillingContactAddress2() As String
        Get
            Return Me.billingContactAddress2Field
        End Get
        Set(ByVal value As String)
            Me.billingContactAddress2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property BillingContactAddress3() As String
        Get
            Return Me.billingContactAddress3Field
        End Get
        Set(ByVal value As String)
            Me.billingContactAddress3Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property BillingContactCity() As String
        Get
            Return Me.billingContactCityField
        End Get
        Set(ByVal value As String)
            Me.billingContactCityField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property BillingContactState() As String
        Get
            Return Me.billingContactStateField
        End Get
        Set(ByVal value As String)
            Me.billingContactStateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property BillingContactStateCode() As String
        Get
            Return Me.billingContactStateCodeField
        End Get
        Set(ByVal value As String)
            Me.billingContactStateCodeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property BillingContactPostalCode() As String
        Get
            Return Me.billingContactPostalCodeField
        End Get
        Set(ByVal value As String)
            Me.billingContactPostalCodeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property BillingContactCountry() As String
        Get
            Return Me.billingContactCountryField
        End Get
        Set(ByVal value As String)
            Me.billingContactCountryField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property BillingContactCountryCode() As String
        Get
            Return Me.billingContactCountryCodeField
        End Get
        Set(ByVal value As String)
            Me.billingContactCountryCodeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property BillingContactAdditionalInformation() As String
        Get
            Return Me.billingContactAdditionalInformationField
        End Get
        Set(ByVal value As String)
            Me.billingContactAdditionalInformationField = value
        End Set
    End Property

    ''' <summary>
    ''' DateContracted is written as xs:dateTime like the other dates, with its offset decided by
    ''' the value's Kind.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property DateContracted() As Date
        Get
            Return Me.dateContractedField
        End Get
        Set(ByVal value As Date)
            Me.dateContractedField = value
        End Set
    End Property

    ''' <summary>
    ''' After reading, False here means no contract date was present and DateContracted holds only
    ''' the minimum Date.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property DateContractedSpecified() As Boolean
        Get
            Return Me.dateContractedFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.dateContractedFieldSpecified = value
        End Set
    End Property
End Class

''' <summary>
''' One row of room-block data inside ContractedDataDetail: room type text, quantity as an
''' integer-typed string and an optional Double rate. Example: RoomType "King", RoomQuantity "40"
''' and RoomRate 189 with RoomRateSpecified True give one SleepingRoomDetail element with all three
''' attributes; with the flag False only type and quantity appear.
''' </summary>
<System.SerializableAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>
Public Class SleepingRoomDetail

    Private roomTypeField As String

    ''' <summary>
    ''' Quantity stays a string so the count has no numeric range limit; these accessors do no
    ''' parsing.
    ''' </summary>
    Private roomQuantityField As String

    Private roomRateField As Double

    Private roomRateFieldSpecified As Boolean

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property RoomType() As String
        Get
            Return Me.roomTypeField
        End Get
        Set(ByVal value As String)
            Me.roomTypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>
    Public Property RoomQuantity() As String
        Get
            Return Me.roomQuantityField
        End Get
        Set(ByVal value As String)
            Me.roomQuantityField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property RoomRate() As Double
        Get
            Return Me.roomRateField
        End Get
        Set(ByVal value As Double)
            Me.roomRateField = value
        End Set
    End Property

    ''' <summary>
    ''' Without this flag, a rate of zero and a missing rate look the same after reading.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property RoomRateSpecified() As Boolean
        Get
            Return Me.roomRateFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.roomRateFieldSpecified = value
        End Set
    End Property
End Class

''' <summary>
''' User reference with four string attributes; since all are strings there are no Specified flags,
''' and any member left as Nothing is omitted from the element.
''' </summary>
<System.SerializableAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>
Public Class UserDetail

    Private userIdField As String

    Private userNameField As String

    Private firstNameField As String

    Private lastNameField As String

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property UserId() As String
        Get
            Return Me.userIdField
        End Get
        Set(ByVal value As String)
            Me.userIdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property UserName() As String
        Get
            Return Me.userNameField
        End Get
        Set(ByVal value As String)
            Me.userNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property FirstName() As String
        Get
            Return Me.firstNameField
        End Get
        Set(ByVal value As String)
            Me.firstNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property LastName() As String
        Get
            Return Me.lastNameField
        End Get
        Set(ByVal value As String)
            Me.lastNameField = value
        End Set
    End Property
End Class

''' <summary>
''' Pairs a user group's name and identifier as two string attributes; neither is derived from or
''' checked against the other.
''' </summary>
<System.SerializableAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>
Public Class UserGroupDetail

    Private userGroupNameField As String

    Private userGroupIdField As String

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property UserGroupName() As String
        Get
            Return Me.userGroupNameField
        End Get
        Set(ByVal value As String)
            Me.userGroupNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property UserGroupId() As String
        Get
            Return Me.userGroupIdField
        End Get
        Set(ByVal value As String)
            Me.userGroupIdField = value
        End Set
    End Property
End Class

''' <summary>
''' Approver record built on CvObject, adding four string attributes; members inherited from
''' CvObject are written on the same element as these.
''' </summary>
<System.SerializableAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>
Public Class Approver
    Inherits BelreNo.ws_CVENT.CvObject

    ''' <summary>
    ''' Category identifier and category name are separate strings; nothing here keeps them in step.
    ''' </summary>
    Private approverCategoryIDField As String

    Private approverCategoryField As String

    Private requestorSourceValueField As String

    Private approverEmailField As String

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property ApproverCategoryID() As String
        Get
            Return Me.approverCategoryIDField
        End Get
        Set(ByVal value As String)
            Me.approverCategoryIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property ApproverCategory() As String
        Get
            Return Me.approverCategoryField
        End Get
        Set(ByVal value As String)
            Me.approverCategoryField = value
        End Set
    End Property

    ''' <summary>
    ''' Passed through as text with no interpretation.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property RequestorSourceValue() As String
        Get
            Return Me.requestorSourceValueField
        End Get
        Set(ByVal value As String)
            Me.requestorSourceValueField = value
        End Set
    End Property

    ''' <summary>
    ''' The email address is stored as given; this class does no format check.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property ApproverEmail() As String
        Get
            Return Me.approverEmailField
        End Get
        Set(ByVal value As String)
            Me.approverEmailField = value
        End Set
    End Property
End Class

End Namespace
