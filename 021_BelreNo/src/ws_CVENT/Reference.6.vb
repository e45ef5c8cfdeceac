' Holds data contracts for XML serialization of venue proposals. ProposalEventRequirementsInfo is
' the parent record and carries arrays of ProposalMeetingRoomAvailabilityDetail and
' ProposalEstimatedCostDetail rows. The other classes (package pricing, convention centre terms,
' event space and alternate dates) are standalone records, and two of them have empty subclasses
' that exist only so the serializer can tell the types apart. Every Boolean, Double, Decimal and
' Date attribute is paired with an XmlIgnore'd Specified flag that decides whether the attribute
' is written at all. Apart from ProposalAlternateDate, which seeds one default in its constructor,
' the classes do nothing but store values.
Option Strict On
Option Explicit On


Namespace ws_CVENT
    
    ''' <summary>
    ''' Top-level requirements record for a proposal. XmlTypeAttribute ties the type to the schema
    ''' namespace, so serialized elements carry that namespace and readers must use it too.
    ''' Serializable lets formatter-based serialization copy the private fields. DebuggerStepThrough
    ''' makes the debugger step over the property bodies. DesignerCategory("code") makes the editor
    ''' open the class as code rather than in a designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class ProposalEventRequirementsInfo
        
        ''' <summary>
        ''' Backs the MeetingRoomAvailabilityDetail property. A Nothing array writes no child
        ''' elements, and an empty array writes none either, so the two cases look the same on the
        ''' wire.
        ''' </summary>
        Private meetingRoomAvailabilityDetailField() As ProposalMeetingRoomAvailabilityDetail
        
        ''' <summary>
        ''' Backs ProposalEstimatedCostDetail. It works like the availability array above and is
        ''' written after it, in declaration order.
        ''' </summary>
        Private proposalEstimatedCostDetailField() As ProposalEstimatedCostDetail
        
        ''' <summary>
        ''' A Boolean cannot be Nothing, so False here is ambiguous on its own. The paired Specified
        ''' flag below records whether the value is real.
        ''' </summary>
        Private meetingRoomNeedsMetField As Boolean
        
        ''' <summary>
        ''' Stays False on a new instance. Unless a caller sets it, MeetingRoomNeedsMet is never
        ''' written, even if that property was set to True.
        ''' </summary>
        Private meetingRoomNeedsMetFieldSpecified As Boolean
        
        Private meetingRoomNeedsMetAdditionalInfoField As String
        
        ''' <summary>
        ''' Defaults to 0, which would be indistinguishable from a real zero minimum without
        ''' totalFoodAndBeverageMinimumFieldSpecified.
        ''' </summary>
        Private totalFoodAndBeverageMinimumField As Double
        
        Private totalFoodAndBeverageMinimumFieldSpecified As Boolean
        
        Private fAndBMinimumNoteField As String
        
        ''' <summary>
        ''' Declared as String although the schema type is integer, because xs:integer has no size
        ''' limit and text avoids overflow.
        ''' </summary>
        Private applicableTaxField As String
        
        Private serviceChargeField As String
        
        Private meetingRoomAdditionalInformationField As String
        
        Private amenityAdditionalInformationField As String
        
        Private restaurantCostAdditionalInfoField As String
        
        ''' <summary>
        ''' XmlElementAttribute on an array flattens it: each item is written as its own sibling
        ''' element named MeetingRoomAvailabilityDetail, with no wrapper. For example, an array of
        ''' two items gives two consecutive MeetingRoomAvailabilityDetail elements inside the
        ''' parent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("MeetingRoomAvailabilityDetail")>  _
        Public Property MeetingRoomAvailabilityDetail() As ProposalMeetingRoomAvailabilityDetail()
            Get
                Return Me.meetingRoomAvailabilityDetailField
            End Get
            Set
                Me.meetingRoomAvailabilityDetailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Flattened like the availability array. Each cost row becomes a separate
        ''' ProposalEstimatedCostDetail child element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ProposalEstimatedCostDetail")>  _
        Public Property ProposalEstimatedCostDetail() As ProposalEstimatedCostDetail()
            Get
                Return Me.proposalEstimatedCostDetailField
            End Get
            Set
                Me.proposalEstimatedCostDetailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as an XML attribute with the value "true" or "false", but only while
        ''' MeetingRoomNeedsMetSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property MeetingRoomNeedsMet() As Boolean
            Get
                Return Me.meetingRoomNeedsMetField
            End Get
            Set
                Me.meetingRoomNeedsMetField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The serializer finds this flag by its name suffix, and XmlIgnore keeps the flag itself
        ''' out of the XML. On write, False suppresses the MeetingRoomNeedsMet attribute. On read,
        ''' the serializer sets the flag to True when the attribute is present, so callers can tell
        ''' "absent" from "false".
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MeetingRoomNeedsMetSpecified() As Boolean
            Get
                Return Me.meetingRoomNeedsMetFieldSpecified
            End Get
            Set
                Me.meetingRoomNeedsMetFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Nothing string omits the attribute. No Specified flag is needed because reference
        ''' types already have an absent state.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property MeetingRoomNeedsMetAdditionalInfo() As String
            Get
                Return Me.meetingRoomNeedsMetAdditionalInfoField
            End Get
            Set
                Me.meetingRoomNeedsMetAdditionalInfoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: setting this to 5000 while leaving TotalFoodAndBeverageMinimumSpecified False
        ''' sends no attribute, and the receiver sees no minimum. Both properties must be set
        ''' together.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property TotalFoodAndBeverageMinimum() As Double
            Get
                Return Me.totalFoodAndBeverageMinimumField
            End Get
            Set
                Me.totalFoodAndBeverageMinimumField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Controls the TotalFoodAndBeverageMinimum attribute in the same way as
        ''' MeetingRoomNeedsMetSpecified. Clear it to drop the value without resetting the number.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TotalFoodAndBeverageMinimumSpecified() As Boolean
            Get
                Return Me.totalFoodAndBeverageMinimumFieldSpecified
            End Get
            Set
                Me.totalFoodAndBeverageMinimumFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property FAndBMinimumNote() As String
            Get
                Return Me.fAndBMinimumNoteField
            End Get
            Set
                Me.fAndBMinimumNoteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType:="integer" maps the schema's unbounded xs:integer onto a String. Callers must
        ''' supply a plain integer literal such as "8", not "8%" or "8.25", to match the declared
        ''' type. Nothing leaves the attribute out.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property ApplicableTax() As String
            Get
                Return Me.applicableTaxField
            End Get
            Set
                Me.applicableTaxField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer text, like ApplicableTax. A percentage or decimal string does not fit the
        ''' declared schema type.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property ServiceCharge() As String
            Get
                Return Me.serviceChargeField
            End Get
            Set
                Me.serviceChargeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property MeetingRoomAdditionalInformation() As String
            Get
                Return Me.meetingRoomAdditionalInformationField
            End Get
            Set
                Me.meetingRoomAdditionalInformationField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AmenityAdditionalInformation() As String
            Get
                Return Me.amenityAdditionalInformationField
            End Get
            Set
                Me.amenityAdditionalInformationField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RestaurantCostAdditionalInfo() As String
            Get
                Return Me.restaurantCostAdditionalInfoField
            End Get
            Set
                Me.restaurantCostAdditionalInfoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One row of meeting room availability, serialized as repeated child elements of
    ''' ProposalEventRequirementsInfo. All values are XML attributes, and the Date, Boolean and
    ''' Double members each depend on their Specified flag to appear.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class ProposalMeetingRoomAvailabilityDetail
        
        ''' <summary>
        ''' Integer text for the day within the event. Nothing in this class checks it against any
        ''' range.
        ''' </summary>
        Private dayNumberField As String
        
        ''' <summary>
        ''' A Date defaults to its minimum value (midnight, 1 January of year 1). Read StartTime
        ''' only after checking startTimeFieldSpecified, or that placeholder may be mistaken for a
        ''' real time.
        ''' </summary>
        Private startTimeField As Date
        
        Private startTimeFieldSpecified As Boolean
        
        Private endTimeField As Date
        
        Private endTimeFieldSpecified As Boolean
        
        Private agendaItemField As String
        
        Private agendaItemTypeField As String
        
        Private setupTypeField As String
        
        Private roomNameField As String
        
        Private roomSizeField As String
        
        Private numberOfPeopleField As String
        
        ''' <summary>
        ''' Same pairing as the other Booleans: False is meaningful only when
        ''' twentyFourHourHoldFieldSpecified is True.
        ''' </summary>
        Private twentyFourHourHoldField As Boolean
        
        Private twentyFourHourHoldFieldSpecified As Boolean
        
        Private noteField As String
        
        ''' <summary>
        ''' A Double here, unlike ProposalEventSpace.CeilingHeight, which is integer text. Values
        ''' copied between the two classes need converting.
        ''' </summary>
        Private ceilingHeightField As Double
        
        Private ceilingHeightFieldSpecified As Boolean
        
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
        ''' Written as an xs:dateTime attribute, so the full date and time is sent even though only
        ''' the time part may be used. It appears only while StartTimeSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StartTime() As Date
            Get
                Return Me.startTimeField
            End Get
            Set
                Me.startTimeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set to True together with StartTime before serializing. After deserializing, True means
        ''' the attribute was present in the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property StartTimeSpecified() As Boolean
            Get
                Return Me.startTimeFieldSpecified
            End Get
            Set
                Me.startTimeFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Not checked against StartTime. An end earlier than the start is stored and sent
        ''' unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EndTime() As Date
            Get
                Return Me.endTimeField
            End Get
            Set
                Me.endTimeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Controls EndTime output independently of StartTimeSpecified, so a row may carry only one
        ''' of the two times.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EndTimeSpecified() As Boolean
            Get
                Return Me.endTimeFieldSpecified
            End Get
            Set
                Me.endTimeFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Free text. AgendaItemType and SetupType below are plain strings too, so no set of
        ''' allowed values is enforced here.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AgendaItem() As String
            Get
                Return Me.agendaItemField
            End Get
            Set
                Me.agendaItemField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AgendaItemType() As String
            Get
                Return Me.agendaItemTypeField
            End Get
            Set
                Me.agendaItemTypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SetupType() As String
            Get
                Return Me.setupTypeField
            End Get
            Set
                Me.setupTypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RoomName() As String
            Get
                Return Me.roomNameField
            End Get
            Set
                Me.roomNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer text carried as a String. Nothing leaves the attribute out, and an empty string
        ''' writes an empty attribute, which does not fit the integer type.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property RoomSize() As String
            Get
                Return Me.roomSizeField
            End Get
            Set
                Me.roomSizeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer text for head count, handled like RoomSize.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property NumberOfPeople() As String
            Get
                Return Me.numberOfPeopleField
            End Get
            Set
                Me.numberOfPeopleField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only while TwentyFourHourHoldSpecified is True. Setting this alone has no effect
        ''' on the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property TwentyFourHourHold() As Boolean
            Get
                Return Me.twentyFourHourHoldField
            End Get
            Set
                Me.twentyFourHourHoldField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TwentyFourHourHoldSpecified() As Boolean
            Get
                Return Me.twentyFourHourHoldFieldSpecified
            End Get
            Set
                Me.twentyFourHourHoldFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Note() As String
            Get
                Return Me.noteField
            End Get
            Set
                Me.noteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Double attribute paired with CeilingHeightSpecified. For example, 12.5 with the flag
        ''' True writes 12.5, while the same value with the flag False writes nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CeilingHeight() As Double
            Get
                Return Me.ceilingHeightField
            End Get
            Set
                Me.ceilingHeightField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gates CeilingHeight. Left False by default, so a new row sends no ceiling height.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CeilingHeightSpecified() As Boolean
            Get
                Return Me.ceilingHeightFieldSpecified
            End Get
            Set
                Me.ceilingHeightFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One estimated cost line, serialized as repeated children of ProposalEventRequirementsInfo.
    ''' Only Amount is a value type with a Specified flag; the rest are strings that drop out when
    ''' Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class ProposalEstimatedCostDetail
        
        ''' <summary>
        ''' A Double, so monetary amounts are subject to binary rounding. For exact sums, convert to
        ''' Decimal before adding.
        ''' </summary>
        Private amountField As Double
        
        ''' <summary>
        ''' Defaults to False, so a cost row sends no Amount until this is set.
        ''' </summary>
        Private amountFieldSpecified As Boolean
        
        Private quantityField As String
        
        Private typeField As String
        
        Private taxOrServiceChargeField As String
        
        Private noteField As String
        
        ''' <summary>
        ''' Written only while AmountSpecified is True. A real zero amount therefore needs the flag
        ''' set to True to be sent.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Amount() As Double
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AmountSpecified() As Boolean
            Get
                Return Me.amountFieldSpecified
            End Get
            Set
                Me.amountFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer text. Callers that multiply it by Amount must parse it first, and it may be
        ''' Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property Quantity() As String
            Get
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Brackets are needed because Type is a Visual Basic keyword. The XML attribute name is
        ''' still Type.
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
        ''' Plain text, unlike the integer-typed ApplicableTax and ServiceCharge on the parent
        ''' record.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property TaxOrServiceCharge() As String
            Get
                Return Me.taxOrServiceChargeField
            End Get
            Set
                Me.taxOrServiceChargeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Note() As String
            Get
                Return Me.noteField
            End Get
            Set
                Me.noteField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One dated package-pricing row. Date and PerPersonPerDay are gated by their Specified flags,
    ''' and the other members are strings that drop out when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class ProposalPackagePricingDetail
        
        ''' <summary>
        ''' Defaults to the minimum Date until set. Its meaning depends on dateFieldSpecified.
        ''' </summary>
        Private dateField As Date
        
        Private dateFieldSpecified As Boolean
        
        Private packageField As String
        
        Private occupancyField As String
        
        Private roomTypeField As String
        
        Private perPersonPerDayField As Double
        
        Private perPersonPerDayFieldSpecified As Boolean
        
        Private packagePricingNoteField As String
        
        ''' <summary>
        ''' Brackets are needed because Date is also a keyword and type name. The attribute is still
        ''' written as Date, in xs:dateTime form.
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
        ''' Controls whether the Date attribute is written. True after reading XML that contained
        ''' it.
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
        Public Property Package() As String
            Get
                Return Me.packageField
            End Get
            Set
                Me.packageField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Occupancy() As String
            Get
                Return Me.occupancyField
            End Get
            Set
                Me.occupancyField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RoomType() As String
            Get
                Return Me.roomTypeField
            End Get
            Set
                Me.roomTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Double rate, written only while PerPersonPerDaySpecified is True. Occupancy and
        ''' RoomType are free text and are not checked against this value.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property PerPersonPerDay() As Double
            Get
                Return Me.perPersonPerDayField
            End Get
            Set
                Me.perPersonPerDayField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set to True alongside PerPersonPerDay, or the rate is dropped from the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PerPersonPerDaySpecified() As Boolean
            Get
                Return Me.perPersonPerDayFieldSpecified
            End Get
            Set
                Me.perPersonPerDayFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property PackagePricingNote() As String
            Get
                Return Me.packagePricingNoteField
            End Get
            Set
                Me.packagePricingNoteField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Convention centre terms: rebates, room rate confirmation and yearly increases. Two Booleans
    ''' carry Specified flags, two members are integer text, and the rest are free strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class ConventionCenterInformation
        
        ''' <summary>
        ''' False by default. It is meaningful only when includeRebatesFieldSpecified is True.
        ''' </summary>
        Private includeRebatesField As Boolean
        
        Private includeRebatesFieldSpecified As Boolean
        
        Private rebateField As String
        
        Private rebateTypeField As String
        
        Private rebatesIncentiveField As String
        
        Private roomRateConfirmedField As Boolean
        
        Private roomRateConfirmedFieldSpecified As Boolean
        
        Private confirmationContingenciesField As String
        
        Private maxYearlyIncreaseField As String
        
        Private roomRateInfoField As String
        
        Private unionInfoField As String
        
        Private contractorInfoField As String
        
        ''' <summary>
        ''' Written as "true" or "false" only while IncludeRebatesSpecified is True. Rebate and
        ''' RebateType are independent of it and are sent whenever they are non-Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property IncludeRebates() As Boolean
            Get
                Return Me.includeRebatesField
            End Get
            Set
                Me.includeRebatesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gates IncludeRebates. It also tells a reader whether the flag was present in the
        ''' received XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IncludeRebatesSpecified() As Boolean
            Get
                Return Me.includeRebatesFieldSpecified
            End Get
            Set
                Me.includeRebatesFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer text. RebateType is a separate free string, so this number's unit is not fixed
        ''' by the code.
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
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RebateType() As String
            Get
                Return Me.rebateTypeField
            End Get
            Set
                Me.rebateTypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RebatesIncentive() As String
            Get
                Return Me.rebatesIncentiveField
            End Get
            Set
                Me.rebatesIncentiveField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Paired with RoomRateConfirmedSpecified. ConfirmationContingencies is sent regardless of
        ''' this value.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RoomRateConfirmed() As Boolean
            Get
                Return Me.roomRateConfirmedField
            End Get
            Set
                Me.roomRateConfirmedField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gates RoomRateConfirmed in the same way as the other Specified flags.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RoomRateConfirmedSpecified() As Boolean
            Get
                Return Me.roomRateConfirmedFieldSpecified
            End Get
            Set
                Me.roomRateConfirmedFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ConfirmationContingencies() As String
            Get
                Return Me.confirmationContingenciesField
            End Get
            Set
                Me.confirmationContingenciesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer text, so a fractional value such as "3.5" does not fit the declared schema type.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property MaxYearlyIncrease() As String
            Get
                Return Me.maxYearlyIncreaseField
            End Get
            Set
                Me.maxYearlyIncreaseField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RoomRateInfo() As String
            Get
                Return Me.roomRateInfoField
            End Get
            Set
                Me.roomRateInfoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property UnionInfo() As String
            Get
                Return Me.unionInfoField
            End Get
            Set
                Me.unionInfoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ContractorInfo() As String
            Get
                Return Me.contractorInfoField
            End Get
            Set
                Me.contractorInfoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Has no members of its own. Serializing an instance writes xsi:type="ProposalEventSpaceInfo"
    ''' on the element, so the receiver can tell it apart from a plain ProposalEventSpace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class ProposalEventSpaceInfo
        Inherits ProposalEventSpace
        
    End Class
    
    ''' <summary>
    ''' Lets the serializer accept a ProposalEventSpaceInfo wherever a ProposalEventSpace is
    ''' declared. Without this attribute, serializing the subclass through the base type throws. The
    ''' record covers room details plus separate move-in, move-out and event periods, each with a
    ''' date, a rate and a rate type.
    ''' </summary>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(ProposalEventSpaceInfo)),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class ProposalEventSpace
        
        Private roomNameField As String
        
        Private roomSizeField As String
        
        ''' <summary>
        ''' Integer text, not the Double used by
        ''' ProposalMeetingRoomAvailabilityDetail.CeilingHeight.
        ''' </summary>
        Private ceilingHeightField As String
        
        Private twentyFourHourHoldField As Boolean
        
        Private twentyFourHourHoldFieldSpecified As Boolean
        
        Private moveInDateField As Date
        
        Private moveInDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Decimal, unlike the Doubles elsewhere in this file, so move-in, move-out and event
        ''' rates keep exact decimal values. For example, 0.10 plus 0.20 equals exactly 0.30.
        ''' </summary>
        Private moveInRateField As Decimal
        
        Private moveInRateFieldSpecified As Boolean
        
        Private moveInRateTypeField As String
        
        Private moveOutDateField As Date
        
        Private moveOutDateFieldSpecified As Boolean
        
        Private moveOutRateField As Decimal
        
        Private moveOutRateFieldSpecified As Boolean
        
        Private moveOutRateTypeField As String
        
        Private eventStartDateField As Date
        
        Private eventStartDateFieldSpecified As Boolean
        
        Private eventEndDateField As Date
        
        Private eventEndDateFieldSpecified As Boolean
        
        Private eventRateField As Decimal
        
        Private eventRateFieldSpecified As Boolean
        
        Private eventRateTypeField As String
        
        Private noteField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RoomName() As String
            Get
                Return Me.roomNameField
            End Get
            Set
                Me.roomNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer text, handled like RoomSize on ProposalMeetingRoomAvailabilityDetail.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property RoomSize() As String
            Get
                Return Me.roomSizeField
            End Get
            Set
                Me.roomSizeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer text. Values such as "12.5" do not fit here, although the same value fits the
        ''' Double on the availability rows.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property CeilingHeight() As String
            Get
                Return Me.ceilingHeightField
            End Get
            Set
                Me.ceilingHeightField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only when TwentyFourHourHoldSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property TwentyFourHourHold() As Boolean
            Get
                Return Me.twentyFourHourHoldField
            End Get
            Set
                Me.twentyFourHourHoldField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TwentyFourHourHoldSpecified() As Boolean
            Get
                Return Me.twentyFourHourHoldFieldSpecified
            End Get
            Set
                Me.twentyFourHourHoldFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as xs:dateTime while MoveInDateSpecified is True. Nothing orders it against
        ''' MoveOutDate or the event dates.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property MoveInDate() As Date
            Get
                Return Me.moveInDateField
            End Get
            Set
                Me.moveInDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gates MoveInDate independently of the rate flags. A date can be sent without a rate, and
        ''' a rate without a date.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MoveInDateSpecified() As Boolean
            Get
                Return Me.moveInDateFieldSpecified
            End Get
            Set
                Me.moveInDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Decimal attribute written only while MoveInRateSpecified is True. A rate of 0 with the
        ''' flag True is sent as 0.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property MoveInRate() As Decimal
            Get
                Return Me.moveInRateField
            End Get
            Set
                Me.moveInRateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MoveInRateSpecified() As Boolean
            Get
                Return Me.moveInRateFieldSpecified
            End Get
            Set
                Me.moveInRateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Free text describing the rate. It is sent whenever it is non-Nothing, even if MoveInRate
        ''' itself is suppressed.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property MoveInRateType() As String
            Get
                Return Me.moveInRateTypeField
            End Get
            Set
                Me.moveInRateTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same pattern as MoveInDate, gated by MoveOutDateSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property MoveOutDate() As Date
            Get
                Return Me.moveOutDateField
            End Get
            Set
                Me.moveOutDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MoveOutDateSpecified() As Boolean
            Get
                Return Me.moveOutDateFieldSpecified
            End Get
            Set
                Me.moveOutDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Decimal rate gated by MoveOutRateSpecified, and independent of MoveOutRateType.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property MoveOutRate() As Decimal
            Get
                Return Me.moveOutRateField
            End Get
            Set
                Me.moveOutRateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MoveOutRateSpecified() As Boolean
            Get
                Return Me.moveOutRateFieldSpecified
            End Get
            Set
                Me.moveOutRateFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property MoveOutRateType() As String
            Get
                Return Me.moveOutRateTypeField
            End Get
            Set
                Me.moveOutRateTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Not checked against EventEndDate. Callers must keep the start on or before the end
        ''' themselves.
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
        ''' Gated by EventEndDateSpecified. If left unset, a receiver sees only a start date.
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
        ''' A Decimal rate for the event period, written while EventRateSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventRate() As Decimal
            Get
                Return Me.eventRateField
            End Get
            Set
                Me.eventRateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EventRateSpecified() As Boolean
            Get
                Return Me.eventRateFieldSpecified
            End Get
            Set
                Me.eventRateFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventRateType() As String
            Get
                Return Me.eventRateTypeField
            End Get
            Set
                Me.eventRateTypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Note() As String
            Get
                Return Me.noteField
            End Get
            Set
                Me.noteField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' An empty subclass whose only effect is the xsi:type name written for its instances.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class ProposalAlternateDateInfo
        Inherits ProposalAlternateDate
        
    End Class
    
    ''' <summary>
    ''' Registers ProposalAlternateDateInfo so instances of it can stand in for
    ''' ProposalAlternateDate. Each record carries a date type, a start and end date gated by
    ''' Specified flags, and free-text availability, rate and notes.
    ''' </summary>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(ProposalAlternateDateInfo)),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class ProposalAlternateDate
        
        Private dateTypeField As String
        
        ''' <summary>
        ''' Defaults to the minimum Date. Check startDateFieldSpecified before trusting it.
        ''' </summary>
        Private startDateField As Date
        
        Private startDateFieldSpecified As Boolean
        
        Private endDateField As Date
        
        Private endDateFieldSpecified As Boolean
        
        Private availabilityField As String
        
        ''' <summary>
        ''' The only field in the file with a non-empty starting value; the constructor below sets
        ''' it.
        ''' </summary>
        Private sleepRoomRateField As String
        
        Private additionalInformationField As String
        
        ''' <summary>
        ''' Seeds SleepRoomRate with "N/A" so that it matches the DefaultValueAttribute on the
        ''' property.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Because the serializer omits a value equal to its DefaultValue, an incoming record
            ' with no SleepRoomRate attribute keeps this "N/A" rather than Nothing. Removing this
            ' line would turn such reads into Nothing.
            Me.sleepRoomRateField = "N/A"
        End Sub
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property DateType() As String
            Get
                Return Me.dateTypeField
            End Get
            Set
                Me.dateTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as xs:dateTime only while StartDateSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StartDate() As Date
            Get
                Return Me.startDateField
            End Get
            Set
                Me.startDateField = value
            End Set
        End Property
        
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
        ''' Not checked against StartDate. It is gated by EndDateSpecified.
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
        ''' Free text. No set of allowed values is enforced here.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Availability() As String
            Get
                Return Me.availabilityField
            End Get
            Set
                Me.availabilityField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DefaultValueAttribute("N/A") makes the serializer skip the attribute when the value
        ''' equals "N/A". For example, a value of "N/A" writes no SleepRoomRate attribute, while
        ''' "189" writes SleepRoomRate="189". The constructor keeps the round trip consistent by
        ''' restoring "N/A" when the attribute is absent.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute("N/A")>  _
        Public Property SleepRoomRate() As String
            Get
                Return Me.sleepRoomRateField
            End Get
            Set
                Me.sleepRoomRateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Free text that is omitted when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AdditionalInformation() As String
            Get
                Return Me.additionalInformationField
            End Get
            Set
                Me.additionalInformationField = value
            End Set
        End Property
    End Class
    
End Namespace
