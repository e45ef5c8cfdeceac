' Defines three data classes that XmlSerializer turns into XML and back: an event request, a
' request for proposal, and a survey question with its answers. Each public property is a bare
' Get/Set over one private field, with no checks, defaults or cross-field rules, so data reaches
' the XML exactly as callers assign it. Scalar properties become XML attributes, while the survey
' class writes its two arrays as repeated child elements. Every Date, Integer and Decimal property
' is paired with an XmlIgnore'd Boolean named after it plus Specified. The serializer writes the
' value only when that flag is True and sets the flag when it reads the attribute, so callers must
' assign both.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ws_CVENT
    
    ''' <summary>
    ''' Holds one event request as a flat element. Every property carries XmlAttributeAttribute or
    ''' XmlIgnoreAttribute, so everything travels as attributes and the element gets no child
    ''' elements from this class. SerializableAttribute also lets runtime serializers copy the
    ''' private fields. DebuggerStepThroughAttribute makes the debugger step over these accessors.
    ''' XmlTypeAttribute places the type in the given schema namespace, which the serializer uses to
    ''' match incoming XML to this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class EventRequestInfo
        
        ''' <summary>
        ''' String fields start as Nothing, and XmlSerializer writes no attribute for a Nothing
        ''' string. Any text field the caller leaves unset is therefore absent from the message. On
        ''' reading, an absent attribute leaves the field Nothing rather than an empty string.
        ''' </summary>
        Private eventTitleField As String
        
        Private eventCategoryField As String
        
        ''' <summary>
        ''' No length limit, trimming or content check is applied to any string in this class.
        ''' Whatever text is stored is written as the attribute value, with quotes, ampersands and
        ''' angle brackets escaped by the XML writer.
        ''' </summary>
        Private eventDescriptionField As String
        
        Private eventInternalNoteField As String
        
        Private eventLocationField As String
        
        Private eventAddress1Field As String
        
        Private eventAddress2Field As String
        
        Private eventAddress3Field As String
        
        Private eventCityField As String
        
        Private eventStateField As String
        
        ''' <summary>
        ''' The state name and state code are stored side by side with no lookup between them.
        ''' Setting one never fills or checks the other, so the two may disagree if a caller takes
        ''' them from different sources.
        ''' </summary>
        Private eventStateCodeField As String
        
        Private eventPostalCodeField As String
        
        ''' <summary>
        ''' Country and country code follow the same rule as state and state code. They are two
        ''' unrelated strings, and each is written or omitted on its own.
        ''' </summary>
        Private eventCountryField As String
        
        Private eventCountryCodeField As String
        
        Private eventPhoneField As String
        
        ''' <summary>
        ''' A Date field can never be Nothing; it starts at Date.MinValue. Because of that, the
        ''' paired flag below is the only record of whether a start date was actually supplied.
        ''' </summary>
        Private eventStartDateField As Date

        ''' <summary>
        ''' Stays False until a caller or the serializer sets it. While False, EventStartDate is
        ''' left out of the XML, whatever value the date field holds.
        ''' </summary>
        Private eventStartDateFieldSpecified As Boolean

        ''' <summary>
        ''' The end date has its own flag. Setting the start flag does not cover the end date, so
        ''' sending a full range needs both flags set to True.
        ''' </summary>
        Private eventEndDateField As Date

        Private eventEndDateFieldSpecified As Boolean

        ''' <summary>
        ''' The RSVP date is a third, unrelated Date with its own flag. Nothing compares it to the
        ''' start or end date.
        ''' </summary>
        Private eventRSVPDateField As Date

        Private eventRSVPDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' The time zone is kept both as free text here and as an Integer id below, each with
        ''' separate handling. Sending only the text leaves the id attribute out unless
        ''' EventTimeZoneIdSpecified is also set. Nothing checks that the two describe the same
        ''' zone.
        ''' </summary>
        Private eventTimeZoneField As String
        
        ''' <summary>
        ''' Starts at 0. Since 0 is also a legal Integer, only EventTimeZoneIdSpecified tells
        ''' whether an id was given or read.
        ''' </summary>
        Private eventTimeZoneIdField As Integer

        Private eventTimeZoneIdFieldSpecified As Boolean
        
        ''' <summary>
        ''' Capacity, and the maximum capacity further down, are plain Integers with no bound or
        ''' ordering check. A capacity above the maximum, or a negative value, is stored and sent as
        ''' given.
        ''' </summary>
        Private eventCapacityField As Integer

        Private eventCapacityFieldSpecified As Boolean
        
        ''' <summary>
        ''' Each of the fifteen cost estimates is a Decimal paired with its own flag, so any subset
        ''' of categories can be sent. The class computes no total across them and keeps no currency
        ''' with the amounts.
        ''' </summary>
        Private estimateAccomodationField As Decimal

        ''' <summary>
        ''' Like every flag here, this starts False because Boolean fields default to False. A
        ''' freshly constructed object therefore serializes with no estimate attributes at all.
        ''' </summary>
        Private estimateAccomodationFieldSpecified As Boolean
        
        Private estimateCreativeAndDesignField As Decimal

        Private estimateCreativeAndDesignFieldSpecified As Boolean
        
        Private estimateEventProductionField As Decimal

        Private estimateEventProductionFieldSpecified As Boolean
        
        Private estimateFoodAndBeverageField As Decimal

        Private estimateFoodAndBeverageFieldSpecified As Boolean
        
        Private estimateGroundTransportField As Decimal

        Private estimateGroundTransportFieldSpecified As Boolean
        
        Private estimateHotelAndVenueMiscField As Decimal

        Private estimateHotelAndVenueMiscFieldSpecified As Boolean
        
        Private estimateManagementFeesField As Decimal

        Private estimateManagementFeesFieldSpecified As Boolean
        
        Private estimateMerchandiseAndGiftsField As Decimal

        Private estimateMerchandiseAndGiftsFieldSpecified As Boolean
        
        Private estimateMiscellaneousField As Decimal

        Private estimateMiscellaneousFieldSpecified As Boolean
        
        Private estimatePrintAndWebsitesField As Decimal

        Private estimatePrintAndWebsitesFieldSpecified As Boolean
        
        Private estimateRoomRentalField As Decimal

        Private estimateRoomRentalFieldSpecified As Boolean
        
        Private estimateSetupAndEquipmentField As Decimal

        Private estimateSetupAndEquipmentFieldSpecified As Boolean
        
        Private estimateSiteInspectionField As Decimal

        Private estimateSiteInspectionFieldSpecified As Boolean
        
        Private estimateSpecialEventsField As Decimal

        Private estimateSpecialEventsFieldSpecified As Boolean
        
        Private estimateTravelField As Decimal

        Private estimateTravelFieldSpecified As Boolean
        
        ''' <summary>
        ''' The stakeholder contact block mirrors the event address block: its own three address
        ''' lines, city, state, state code, postal code, country and country code. It adds names,
        ''' title, company, email, and work, home, fax and mobile numbers. All of these are optional
        ''' strings with no flags.
        ''' </summary>
        Private stakeholderFirstNameField As String
        
        Private stakeholderLastNameField As String
        
        ''' <summary>
        ''' The email address is stored as plain text. No format check happens, so a malformed
        ''' address is serialized unchanged.
        ''' </summary>
        Private stakeholderEmailAddressField As String
        
        Private stakeholderTitleField As String
        
        Private stakeholderCompanyField As String
        
        Private stakeholderWorkPhoneField As String
        
        Private stakeholderHomePhoneField As String
        
        Private stakeholderWorkFaxField As String
        
        Private stakeholderMobilePhoneField As String
        
        ''' <summary>
        ''' These stakeholder address fields are separate from the event address fields. Filling one
        ''' block never copies into the other.
        ''' </summary>
        Private stakeholderAddress1Field As String
        
        Private stakeholderAddress2Field As String
        
        Private stakeholderAddress3Field As String
        
        Private stakeholderCityField As String
        
        Private stakeholderStateField As String
        
        Private stakeholderStateCodeField As String
        
        Private stakeholderPostalCodeField As String
        
        Private stakeholderCountryField As String
        
        Private stakeholderCountryCodeField As String
        
        ''' <summary>
        ''' The registrant counts are separate Integers with separate flags, and the class keeps no
        ''' relation among them. For example, NumberRegisteredAttendees is never checked against
        ''' NumberInvited, EventCapacity or MaximumEventCapacity.
        ''' </summary>
        Private maximumEventCapacityField As Integer

        Private maximumEventCapacityFieldSpecified As Boolean
        
        ''' <summary>
        ''' Cancelled and declined counts are not subtracted from, or added to, any other count
        ''' here. Each is a raw value set by the caller or read from XML.
        ''' </summary>
        Private numberCancelledRegistrantsField As Integer

        Private numberCancelledRegistrantsFieldSpecified As Boolean
        
        Private numberDeclinedRegistrantsField As Integer

        Private numberDeclinedRegistrantsFieldSpecified As Boolean
        
        Private numberParticipantsField As Integer

        Private numberParticipantsFieldSpecified As Boolean
        
        Private numberRegisteredAttendeesField As Integer

        Private numberRegisteredAttendeesFieldSpecified As Boolean
        
        Private numberInvitedField As Integer

        Private numberInvitedFieldSpecified As Boolean
        
        ''' <summary>
        ''' XmlAttributeAttribute has no name argument, so the attribute name is the property name
        ''' itself, as in EventTitle="...". Renaming this property, or any other attribute-mapped
        ''' property, changes the XML name and stops it matching the other side.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventTitle() As String
            Get
                ' Getters return the stored field directly. Reading a string property that was
                ' never set, or whose attribute was missing in parsed XML, yields Nothing.
                Return Me.eventTitleField
            End Get
            Set
                ' The setter stores the value unchanged, including Nothing. Assigning Nothing
                ' removes the attribute from the next serialized output.
                Me.eventTitleField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventCategory() As String
            Get
                Return Me.eventCategoryField
            End Get
            Set
                Me.eventCategoryField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventDescription() As String
            Get
                Return Me.eventDescriptionField
            End Get
            Set
                Me.eventDescriptionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventInternalNote() As String
            Get
                Return Me.eventInternalNoteField
            End Get
            Set
                Me.eventInternalNoteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventLocation() As String
            Get
                Return Me.eventLocationField
            End Get
            Set
                Me.eventLocationField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventAddress1() As String
            Get
                Return Me.eventAddress1Field
            End Get
            Set
                Me.eventAddress1Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventAddress2() As String
            Get
                Return Me.eventAddress2Field
            End Get
            Set
                Me.eventAddress2Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventAddress3() As String
            Get
                Return Me.eventAddress3Field
            End Get
            Set
                Me.eventAddress3Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventCity() As String
            Get
                Return Me.eventCityField
            End Get
            Set
                Me.eventCityField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventState() As String
            Get
                Return Me.eventStateField
            End Get
            Set
                Me.eventStateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventStateCode() As String
            Get
                Return Me.eventStateCodeField
            End Get
            Set
                Me.eventStateCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventPostalCode() As String
            Get
                Return Me.eventPostalCodeField
            End Get
            Set
                Me.eventPostalCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventCountry() As String
            Get
                Return Me.eventCountryField
            End Get
            Set
                Me.eventCountryField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventCountryCode() As String
            Get
                Return Me.eventCountryCodeField
            End Get
            Set
                Me.eventCountryCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventPhone() As String
            Get
                Return Me.eventPhoneField
            End Get
            Set
                Me.eventPhoneField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Because Date is a value type, the serializer cannot tell an unset start date from
        ''' Date.MinValue, so it consults EventStartDateSpecified. When written, the value uses the
        ''' xs:dateTime text form, and the Date's Kind decides whether an offset or a Z suffix is
        ''' appended.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventStartDate() As Date
            Get
                ' Returns Date.MinValue when nothing was assigned or read. Callers should check
                ' EventStartDateSpecified before treating this as a real date.
                Return Me.eventStartDateField
            End Get
            Set
                ' Assigning a date does not set its flag. A date assigned alone leaves
                ' EventStartDateSpecified False, and the attribute is still omitted.
                Me.eventStartDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnoreAttribute keeps this flag itself out of the XML. XmlSerializer links it to
        ''' EventStartDate only through the name pattern of property name plus Specified. Both names
        ''' must change together, or the pairing stops working and the date is always written.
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
        
        ''' <summary>
        ''' No check ties the end date to the start date. An end earlier than the start, or an end
        ''' sent without a start, is stored and serialized as given.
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
        ''' The RSVP date has no ordering rule relative to the event dates, either here or in the
        ''' setter below.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventRSVPDate() As Date
            Get
                Return Me.eventRSVPDateField
            End Get
            Set
                Me.eventRSVPDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' On reading, the serializer sets this flag to True when an EventRSVPDate attribute is
        ''' present. When the attribute is absent, the flag stays False and EventRSVPDate stays
        ''' Date.MinValue.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EventRSVPDateSpecified() As Boolean
            Get
                Return Me.eventRSVPDateFieldSpecified
            End Get
            Set
                Me.eventRSVPDateFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventTimeZone() As String
            Get
                Return Me.eventTimeZoneField
            End Get
            Set
                Me.eventTimeZoneField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as invariant-culture digits: EventTimeZoneId = 35 with its flag True yields
        ''' EventTimeZoneId="35". With the flag False, nothing is written even though the property
        ''' still returns 35.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventTimeZoneId() As Integer
            Get
                Return Me.eventTimeZoneIdField
            End Get
            Set
                Me.eventTimeZoneIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EventTimeZoneIdSpecified() As Boolean
            Get
                Return Me.eventTimeZoneIdFieldSpecified
            End Get
            Set
                Me.eventTimeZoneIdFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' This shows why the flag matters. EventCapacity = 0 with EventCapacitySpecified True
        ''' writes EventCapacity="0", while the same 0 with the flag False writes nothing. The
        ''' property value alone cannot distinguish zero from absent.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventCapacity() As Integer
            Get
                Return Me.eventCapacityField
            End Get
            Set
                Me.eventCapacityField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Code that builds a request must set this flag whenever it assigns EventCapacity.
        ''' Otherwise the capacity is dropped from the outgoing XML without any error.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EventCapacitySpecified() As Boolean
            Get
                Return Me.eventCapacityFieldSpecified
            End Get
            Set
                Me.eventCapacityFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Decimal values are written through XmlConvert with the invariant culture, so the
        ''' separator is a period regardless of the thread culture. For example, 1500.50D becomes
        ''' EstimateAccomodation="1500.50", keeping the trailing zero because Decimal retains its
        ''' scale.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EstimateAccomodation() As Decimal
            Get
                Return Me.estimateAccomodationField
            End Get
            Set
                Me.estimateAccomodationField = value
            End Set
        End Property
        
        ''' <summary>
        ''' When parsing, the serializer sets this flag only if EstimateAccomodation appears in the
        ''' XML. An estimate of 0 read from the XML is therefore distinguishable from no estimate.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstimateAccomodationSpecified() As Boolean
            Get
                Return Me.estimateAccomodationFieldSpecified
            End Get
            Set
                Me.estimateAccomodationFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The amount is not rounded or limited in scale. A value such as 12.3456D is written with
        ''' all four decimals.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EstimateCreativeAndDesign() As Decimal
            Get
                Return Me.estimateCreativeAndDesignField
            End Get
            Set
                Me.estimateCreativeAndDesignField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstimateCreativeAndDesignSpecified() As Boolean
            Get
                Return Me.estimateCreativeAndDesignFieldSpecified
            End Get
            Set
                Me.estimateCreativeAndDesignFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EstimateEventProduction() As Decimal
            Get
                Return Me.estimateEventProductionField
            End Get
            Set
                Me.estimateEventProductionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstimateEventProductionSpecified() As Boolean
            Get
                Return Me.estimateEventProductionFieldSpecified
            End Get
            Set
                Me.estimateEventProductionFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like every estimate, this property accepts negative amounts; the setter rejects nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EstimateFoodAndBeverage() As Decimal
            Get
                Return Me.estimateFoodAndBeverageField
            End Get
            Set
                Me.estimateFoodAndBeverageField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstimateFoodAndBeverageSpecified() As Boolean
            Get
                Return Me.estimateFoodAndBeverageFieldSpecified
            End Get
            Set
                Me.estimateFoodAndBeverageFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EstimateGroundTransport() As Decimal
            Get
                Return Me.estimateGroundTransportField
            End Get
            Set
                Me.estimateGroundTransportField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstimateGroundTransportSpecified() As Boolean
            Get
                Return Me.estimateGroundTransportFieldSpecified
            End Get
            Set
                Me.estimateGroundTransportFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' If incoming XML holds a value that is not a valid xs:decimal, deserialization throws
        ''' instead of storing a partial value.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EstimateHotelAndVenueMisc() As Decimal
            Get
                Return Me.estimateHotelAndVenueMiscField
            End Get
            Set
                Me.estimateHotelAndVenueMiscField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstimateHotelAndVenueMiscSpecified() As Boolean
            Get
                Return Me.estimateHotelAndVenueMiscFieldSpecified
            End Get
            Set
                Me.estimateHotelAndVenueMiscFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EstimateManagementFees() As Decimal
            Get
                Return Me.estimateManagementFeesField
            End Get
            Set
                Me.estimateManagementFeesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstimateManagementFeesSpecified() As Boolean
            Get
                Return Me.estimateManagementFeesFieldSpecified
            End Get
            Set
                Me.estimateManagementFeesFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EstimateMerchandiseAndGifts() As Decimal
            Get
                Return Me.estimateMerchandiseAndGiftsField
            End Get
            Set
                Me.estimateMerchandiseAndGiftsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstimateMerchandiseAndGiftsSpecified() As Boolean
            Get
                Return Me.estimateMerchandiseAndGiftsFieldSpecified
            End Get
            Set
                Me.estimateMerchandiseAndGiftsFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' EstimateMiscellaneous is separate from EstimateHotelAndVenueMisc. They are two
        ''' attributes, and the class does not merge or compare them.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EstimateMiscellaneous() As Decimal
            Get
                Return Me.estimateMiscellaneousField
            End Get
            Set
                Me.estimateMiscellaneousField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstimateMiscellaneousSpecified() As Boolean
            Get
                Return Me.estimateMiscellaneousFieldSpecified
            End Get
            Set
                Me.estimateMiscellaneousFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EstimatePrintAndWebsites() As Decimal
            Get
                Return Me.estimatePrintAndWebsitesField
            End Get
            Set
                Me.estimatePrintAndWebsitesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstimatePrintAndWebsitesSpecified() As Boolean
            Get
                Return Me.estimatePrintAndWebsitesFieldSpecified
            End Get
            Set
                Me.estimatePrintAndWebsitesFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EstimateRoomRental() As Decimal
            Get
                Return Me.estimateRoomRentalField
            End Get
            Set
                Me.estimateRoomRentalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstimateRoomRentalSpecified() As Boolean
            Get
                Return Me.estimateRoomRentalFieldSpecified
            End Get
            Set
                Me.estimateRoomRentalFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EstimateSetupAndEquipment() As Decimal
            Get
                Return Me.estimateSetupAndEquipmentField
            End Get
            Set
                Me.estimateSetupAndEquipmentField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstimateSetupAndEquipmentSpecified() As Boolean
            Get
                Return Me.estimateSetupAndEquipmentFieldSpecified
            End Get
            Set
                Me.estimateSetupAndEquipmentFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EstimateSiteInspection() As Decimal
            Get
                Return Me.estimateSiteInspectionField
            End Get
            Set
                Me.estimateSiteInspectionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstimateSiteInspectionSpecified() As Boolean
            Get
                Return Me.estimateSiteInspectionFieldSpecified
            End Get
            Set
                Me.estimateSiteInspectionFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EstimateSpecialEvents() As Decimal
            Get
                Return Me.estimateSpecialEventsField
            End Get
            Set
                Me.estimateSpecialEventsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstimateSpecialEventsSpecified() As Boolean
            Get
                Return Me.estimateSpecialEventsFieldSpecified
            End Get
            Set
                Me.estimateSpecialEventsFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' EstimateTravel and EstimateGroundTransport are likewise independent. Setting one leaves
        ''' the other and its flag untouched.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EstimateTravel() As Decimal
            Get
                Return Me.estimateTravelField
            End Get
            Set
                Me.estimateTravelField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstimateTravelSpecified() As Boolean
            Get
                Return Me.estimateTravelFieldSpecified
            End Get
            Set
                Me.estimateTravelFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StakeholderFirstName() As String
            Get
                Return Me.stakeholderFirstNameField
            End Get
            Set
                Me.stakeholderFirstNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StakeholderLastName() As String
            Get
                Return Me.stakeholderLastNameField
            End Get
            Set
                Me.stakeholderLastNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like the event-level strings, the stakeholder email is written only when non-Nothing. An
        ''' empty value is not turned into Nothing here.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StakeholderEmailAddress() As String
            Get
                Return Me.stakeholderEmailAddressField
            End Get
            Set
                Me.stakeholderEmailAddressField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StakeholderTitle() As String
            Get
                Return Me.stakeholderTitleField
            End Get
            Set
                Me.stakeholderTitleField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StakeholderCompany() As String
            Get
                Return Me.stakeholderCompanyField
            End Get
            Set
                Me.stakeholderCompanyField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StakeholderWorkPhone() As String
            Get
                Return Me.stakeholderWorkPhoneField
            End Get
            Set
                Me.stakeholderWorkPhoneField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StakeholderHomePhone() As String
            Get
                Return Me.stakeholderHomePhoneField
            End Get
            Set
                Me.stakeholderHomePhoneField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The fax number is a free-text string, as are the phone numbers. No digit or format rule
        ''' is enforced, so separators and extensions pass through as typed.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StakeholderWorkFax() As String
            Get
                Return Me.stakeholderWorkFaxField
            End Get
            Set
                Me.stakeholderWorkFaxField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StakeholderMobilePhone() As String
            Get
                Return Me.stakeholderMobilePhoneField
            End Get
            Set
                Me.stakeholderMobilePhoneField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StakeholderAddress1() As String
            Get
                Return Me.stakeholderAddress1Field
            End Get
            Set
                Me.stakeholderAddress1Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StakeholderAddress2() As String
            Get
                Return Me.stakeholderAddress2Field
            End Get
            Set
                Me.stakeholderAddress2Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StakeholderAddress3() As String
            Get
                Return Me.stakeholderAddress3Field
            End Get
            Set
                Me.stakeholderAddress3Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StakeholderCity() As String
            Get
                Return Me.stakeholderCityField
            End Get
            Set
                Me.stakeholderCityField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StakeholderState() As String
            Get
                Return Me.stakeholderStateField
            End Get
            Set
                Me.stakeholderStateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StakeholderStateCode() As String
            Get
                Return Me.stakeholderStateCodeField
            End Get
            Set
                Me.stakeholderStateCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StakeholderPostalCode() As String
            Get
                Return Me.stakeholderPostalCodeField
            End Get
            Set
                Me.stakeholderPostalCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StakeholderCountry() As String
            Get
                Return Me.stakeholderCountryField
            End Get
            Set
                Me.stakeholderCountryField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StakeholderCountryCode() As String
            Get
                Return Me.stakeholderCountryCodeField
            End Get
            Set
                Me.stakeholderCountryCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' MaximumEventCapacity and EventCapacity are two attributes, each with its own flag.
        ''' Sending one does not imply the other.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property MaximumEventCapacity() As Integer
            Get
                Return Me.maximumEventCapacityField
            End Get
            Set
                Me.maximumEventCapacityField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MaximumEventCapacitySpecified() As Boolean
            Get
                Return Me.maximumEventCapacityFieldSpecified
            End Get
            Set
                Me.maximumEventCapacityFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A count of 0 is written only when NumberCancelledRegistrantsSpecified is True. Otherwise
        ''' the attribute is omitted and the reader sees no count.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property NumberCancelledRegistrants() As Integer
            Get
                Return Me.numberCancelledRegistrantsField
            End Get
            Set
                Me.numberCancelledRegistrantsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NumberCancelledRegistrantsSpecified() As Boolean
            Get
                Return Me.numberCancelledRegistrantsFieldSpecified
            End Get
            Set
                Me.numberCancelledRegistrantsFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property NumberDeclinedRegistrants() As Integer
            Get
                Return Me.numberDeclinedRegistrantsField
            End Get
            Set
                Me.numberDeclinedRegistrantsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NumberDeclinedRegistrantsSpecified() As Boolean
            Get
                Return Me.numberDeclinedRegistrantsFieldSpecified
            End Get
            Set
                Me.numberDeclinedRegistrantsFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' NumberParticipants is not derived from the attendee, invited or cancelled counts. It
        ''' holds exactly what was assigned or parsed.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property NumberParticipants() As Integer
            Get
                Return Me.numberParticipantsField
            End Get
            Set
                Me.numberParticipantsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NumberParticipantsSpecified() As Boolean
            Get
                Return Me.numberParticipantsFieldSpecified
            End Get
            Set
                Me.numberParticipantsFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property NumberRegisteredAttendees() As Integer
            Get
                Return Me.numberRegisteredAttendeesField
            End Get
            Set
                Me.numberRegisteredAttendeesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NumberRegisteredAttendeesSpecified() As Boolean
            Get
                Return Me.numberRegisteredAttendeesFieldSpecified
            End Get
            Set
                Me.numberRegisteredAttendeesFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' NumberInvited is the last count here. Like the others, it takes negative values without
        ''' complaint.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property NumberInvited() As Integer
            Get
                Return Me.numberInvitedField
            End Get
            Set
                Me.numberInvitedField = value
            End Set
        End Property
        
        ''' <summary>
        ''' On reading, this flag is True only when the XML carried NumberInvited. A reader should
        ''' check it before using the count, since an unset count still returns 0.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NumberInvitedSpecified() As Boolean
            Get
                Return Me.numberInvitedFieldSpecified
            End Get
            Set
                Me.numberInvitedFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds request-for-proposal details as XML attributes: attendance, two alternate date ranges,
    ''' meeting space, room rate, and decision and response deadlines. Its Integer, Date and Decimal
    ''' members use the same Specified-flag pairing as EventRequestInfo. The class holds no
    ''' reference to an EventRequestInfo, so callers link the two themselves.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class RFPRequestInfo
        
        ''' <summary>
        ''' ExpectedAttendees is unrelated to the event capacity fields. A value of 0 is sent only
        ''' when its flag is True.
        ''' </summary>
        Private expectedAttendeesField As Integer
        
        Private expectedAttendeesFieldSpecified As Boolean
        
        ''' <summary>
        ''' Each alternate range is two Dates plus a note. Start and end have separate flags, so
        ''' sending a range means setting both. Nothing checks that the end follows the start or
        ''' that range 2 differs from range 1.
        ''' </summary>
        Private alternateStartDate1Field As Date

        Private alternateStartDate1FieldSpecified As Boolean
        
        Private alternateEndDate1Field As Date

        Private alternateEndDate1FieldSpecified As Boolean
        
        ''' <summary>
        ''' The note is independent of the dates. It can be sent without either date, and the dates
        ''' can be sent without it.
        ''' </summary>
        Private alternateDate1NoteField As String
        
        Private alternateStartDate2Field As Date

        Private alternateStartDate2FieldSpecified As Boolean
        
        Private alternateEndDate2Field As Date

        Private alternateEndDate2FieldSpecified As Boolean
        
        Private alternateDate2NoteField As String
        
        ''' <summary>
        ''' TotalMeetingSpace and LargestMeetingRoom are strings, not numbers. No unit is attached
        ''' and no numeric parsing happens, so any text the caller stores is sent.
        ''' </summary>
        Private totalMeetingSpaceField As String
        
        Private largestMeetingRoomField As String
        
        Private businessObjectivesField As String
        
        Private destinationsUnderConsiderationField As String
        
        ''' <summary>
        ''' The budgeted room rate is a Decimal written in invariant form; for example, 199.00D
        ''' becomes BudgetedRoomRate="199.00". Its flag must be True for it to appear.
        ''' </summary>
        Private budgetedRoomRateField As Decimal

        Private budgetedRoomRateFieldSpecified As Boolean
        
        Private sleepRoomAdditionalInfoField As String
        
        ''' <summary>
        ''' TotalMeetingRoomsNeeded is not compared with the meeting-space strings. Each is sent as
        ''' given.
        ''' </summary>
        Private totalMeetingRoomsNeededField As Integer

        Private totalMeetingRoomsNeededFieldSpecified As Boolean
        
        Private meetingRoomAdditionalInfoField As String
        
        Private concessionAndContractualField As String
        
        ''' <summary>
        ''' DecisionDate and ResponseDueDate carry no ordering rule between them. Either can be sent
        ''' alone if only its flag is set.
        ''' </summary>
        Private decisionDateField As Date

        Private decisionDateFieldSpecified As Boolean
        
        Private responseDueDateField As Date

        Private responseDueDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' The field is named aVNeedsField, and the XML attribute takes the property name AVNeeds.
        ''' </summary>
        Private aVNeedsField As String
        
        ''' <summary>
        ''' With ExpectedAttendeesSpecified False, this attribute is skipped on write, and a read
        ''' leaves it 0.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ExpectedAttendees() As Integer
            Get
                Return Me.expectedAttendeesField
            End Get
            Set
                Me.expectedAttendeesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ExpectedAttendeesSpecified() As Boolean
            Get
                Return Me.expectedAttendeesFieldSpecified
            End Get
            Set
                Me.expectedAttendeesFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' AlternateStartDate1 and AlternateEndDate1 are written as xs:dateTime values, like the
        ''' event dates. Each appears only when its own flag is True.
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
        
        ''' <summary>
        ''' When reading, this flag becomes True only when AlternateEndDate1 is present. A range
        ''' that arrives with only a start leaves it False.
        ''' </summary>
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
        Public Property AlternateDate1Note() As String
            Get
                Return Me.alternateDate1NoteField
            End Get
            Set
                Me.alternateDate1NoteField = value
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
        
        ''' <summary>
        ''' AlternateDate2Note is written only when it is non-Nothing, regardless of the range 2
        ''' date flags.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AlternateDate2Note() As String
            Get
                Return Me.alternateDate2NoteField
            End Get
            Set
                Me.alternateDate2NoteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property TotalMeetingSpace() As String
            Get
                Return Me.totalMeetingSpaceField
            End Get
            Set
                Me.totalMeetingSpaceField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property LargestMeetingRoom() As String
            Get
                Return Me.largestMeetingRoomField
            End Get
            Set
                Me.largestMeetingRoomField = value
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
        
        ''' <summary>
        ''' Values from incoming XML that are not valid xs:decimal text make deserialization fail
        ''' rather than leaving a default rate.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property BudgetedRoomRate() As Decimal
            Get
                Return Me.budgetedRoomRateField
            End Get
            Set
                Me.budgetedRoomRateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BudgetedRoomRateSpecified() As Boolean
            Get
                Return Me.budgetedRoomRateFieldSpecified
            End Get
            Set
                Me.budgetedRoomRateFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SleepRoomAdditionalInfo() As String
            Get
                Return Me.sleepRoomAdditionalInfoField
            End Get
            Set
                Me.sleepRoomAdditionalInfoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property TotalMeetingRoomsNeeded() As Integer
            Get
                Return Me.totalMeetingRoomsNeededField
            End Get
            Set
                Me.totalMeetingRoomsNeededField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TotalMeetingRoomsNeededSpecified() As Boolean
            Get
                Return Me.totalMeetingRoomsNeededFieldSpecified
            End Get
            Set
                Me.totalMeetingRoomsNeededFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property MeetingRoomAdditionalInfo() As String
            Get
                Return Me.meetingRoomAdditionalInfoField
            End Get
            Set
                Me.meetingRoomAdditionalInfoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ConcessionAndContractual() As String
            Get
                Return Me.concessionAndContractualField
            End Get
            Set
                Me.concessionAndContractualField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DecisionDate is Date.MinValue unless assigned or read. DecisionDateSpecified is the
        ''' reliable presence check.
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
        
        ''' <summary>
        ''' The response due date follows the same pairing as every other Date. It is not compared
        ''' with DecisionDate or the alternate dates.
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
        ''' AVNeeds is a plain optional string with no flag. Nothing means the attribute is omitted.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AVNeeds() As String
            Get
                Return Me.aVNeedsField
            End Get
            Set
                Me.aVNeedsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries one survey question and its answers. The survey type, question id, code and text are
    ''' attributes, while answers come as repeated child elements. Every member is a reference type,
    ''' so no Specified flags are needed and Nothing simply means absent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class EventSurveyDetail
        
        ''' <summary>
        ''' Starts as Nothing. With no array assigned, no Answer elements are written.
        ''' </summary>
        Private answerField() As EventAnswer
        
        ''' <summary>
        ''' A second, separate array of answer strings. Its length and order are not tied to the
        ''' Answer array.
        ''' </summary>
        Private answerTextField() As String
        
        Private surveyTypeField As String
        
        ''' <summary>
        ''' QuestionId is kept as a string, so leading zeros or non-digit characters pass through
        ''' unchanged. Any comparison on it is textual.
        ''' </summary>
        Private questionIdField As String
        
        Private questionCodeField As String
        
        Private questionTextField As String
        
        ''' <summary>
        ''' XmlElementAttribute on an array writes each item as its own Answer element directly
        ''' under this element, with no wrapping container. A three-item array yields three sibling
        ''' Answer elements. On reading, all Answer children are gathered into an array in document
        ''' order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Answer")>  _
        Public Property Answer() As EventAnswer()
            Get
                ' Returns the stored array itself, not a copy. Changing an element through the
                ' getter changes this object, while swapping in a different array needs the
                ' setter.
                Return Me.answerField
            End Get
            Set
                ' The setter keeps the caller's array reference. Later edits the caller makes to
                ' that array show up here and in any later serialization.
                Me.answerField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each string becomes its own AnswerText element. The class does not require Answer and
        ''' AnswerText to have equal lengths, so position i in one need not match position i in the
        ''' other.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("AnswerText")>  _
        Public Property AnswerText() As String()
            Get
                Return Me.answerTextField
            End Get
            Set
                Me.answerTextField = value
            End Set
        End Property
        
        ''' <summary>
        ''' SurveyType is free text. The class attaches no fixed set of allowed values to it.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SurveyType() As String
            Get
                Return Me.surveyTypeField
            End Get
            Set
                Me.surveyTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as QuestionId="..." when non-Nothing. No uniqueness across EventSurveyDetail
        ''' objects is enforced here.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property QuestionId() As String
            Get
                Return Me.questionIdField
            End Get
            Set
                Me.questionIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property QuestionCode() As String
            Get
                Return Me.questionCodeField
            End Get
            Set
                Me.questionCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' QuestionText holds the full question wording as an attribute. Line breaks and markup
        ''' characters are escaped by the XML writer rather than rejected.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property QuestionText() As String
            Get
                Return Me.questionTextField
            End Get
            Set
                ' Stores the text as given. Assigning Nothing omits the QuestionText attribute
                ' from the next serialized output.
                Me.questionTextField = value
            End Set
        End Property
    End Class
    
End Namespace
