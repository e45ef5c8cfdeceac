' Defines plain data classes that XmlSerializer maps to and from a web service's
' request-for-proposal messages. They cover the organization profile, key contacts, event and
' meeting-room needs, sleeping-room blocks, attachments, and survey questions with their answers.
' Each property only reads or writes its own backing field, so the serialization attributes alone
' decide the shape of the XML. Scalar members become XML attributes, arrays become repeated child
' elements, and every value-type member is paired with a hidden Specified flag that decides
' whether it is written. Base classes name their subclasses through XmlInclude, so a derived
' instance in a base-typed slot keeps its own type on the way out and back in.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace ws_CVENT
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class RFPOrganizationInfo
        
        ''' <summary>
        ''' Backs the Organization attribute. While this stays Nothing, XmlSerializer leaves the
        ''' attribute off the element entirely instead of writing an empty one.
        ''' </summary>
        Private organizationField As String
        
        ''' <summary>
        ''' Free text with no fixed list of allowed values in this class. Whatever string is stored
        ''' is written back out unchanged.
        ''' </summary>
        Private organizationTypeField As String
        
        Private organizationAddress1Field As String
        
        Private organizationAddress2Field As String
        
        Private organizationAddress3Field As String
        
        Private organizationCityField As String
        
        ''' <summary>
        ''' The state name and the state code below are independent fields, and nothing here keeps
        ''' them in step. Code that changes one must update the other itself.
        ''' </summary>
        Private organizationStateField As String
        
        Private organizationStateCodeField As String
        
        Private organizationPostalCodeField As String
        
        ''' <summary>
        ''' Country and country code follow the same pattern as state: two unrelated strings with no
        ''' lookup between them.
        ''' </summary>
        Private organizationCountryField As String
        
        Private organizationCountryCodeField As String
        
        ''' <summary>
        ''' Range values and their exact-count partners (employees, attendees, room nights) are
        ''' stored side by side. The class never derives one from the other, so a caller may send
        ''' either, both or neither.
        ''' </summary>
        Private employeesRangeField As String
        
        Private employeesField As String
        
        ''' <summary>
        ''' Held as String although its attribute is typed integer. The schema integer type has no
        ''' size limit, so text such as "12000000000", too large for Integer, still fits here
        ''' without overflow.
        ''' </summary>
        Private eventsPerYearField As String
        
        ''' <summary>
        ''' Unlike EventsPerYear, this field and the multi-day count carry no integer DataType. They
        ''' map to plain string attributes, and any text passes through as is.
        ''' </summary>
        Private singleDayEventsField As String
        
        Private multiDayEventsField As String
        
        Private averageAttendeesPerEventRangeField As String
        
        ''' <summary>
        ''' The average per event is kept apart from the yearly totals further down. No arithmetic
        ''' links them, so they can disagree if the caller supplies inconsistent numbers.
        ''' </summary>
        Private averageAttendeesPerEventField As String
        
        Private averageRoomNightsPerEventRangeField As String
        
        Private averageRoomNightsPerEventField As String
        
        Private totalAttendeesPerYearRangeField As String
        
        Private totalAttendeesPerYearField As String
        
        Private totalRoomNightsPerYearRangeField As String
        
        Private totalRoomNightsPerYearField As String
        
        ''' <summary>
        ''' Free-form notes about the organization, serialized as a single attribute like every
        ''' other string here.
        ''' </summary>
        Private organizationInformationField As String
        
        ''' <summary>
        ''' An XmlAttribute with no name argument takes the property name. A stored value of "Acme"
        ''' is written as Organization="Acme" on the element that holds this object.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Organization() As String
            Get
                ' Returns the stored reference directly. A property that was never set, and whose
                ' attribute was absent when reading, comes back as Nothing rather than an empty
                ' string.
                Return Me.organizationField
            End Get
            Set
                ' Accepts any value, including Nothing. Storing "" writes Organization="" into the
                ' XML, while storing Nothing drops the attribute, so the two are not
                ' interchangeable.
                Me.organizationField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property OrganizationType() As String
            Get
                Return Me.organizationTypeField
            End Get
            Set
                Me.organizationTypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property OrganizationAddress1() As String
            Get
                Return Me.organizationAddress1Field
            End Get
            Set
                Me.organizationAddress1Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property OrganizationAddress2() As String
            Get
                Return Me.organizationAddress2Field
            End Get
            Set
                Me.organizationAddress2Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property OrganizationAddress3() As String
            Get
                Return Me.organizationAddress3Field
            End Get
            Set
                Me.organizationAddress3Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' City, state, postal code and country all map to flat attributes on one element; there is
        ''' no nested address element.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property OrganizationCity() As String
            Get
                Return Me.organizationCityField
            End Get
            Set
                Me.organizationCityField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property OrganizationState() As String
            Get
                Return Me.organizationStateField
            End Get
            Set
                Me.organizationStateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property OrganizationStateCode() As String
            Get
                Return Me.organizationStateCodeField
            End Get
            Set
                Me.organizationStateCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The postal code stays a string, so leading zeros such as "02134" survive the round trip.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property OrganizationPostalCode() As String
            Get
                Return Me.organizationPostalCodeField
            End Get
            Set
                Me.organizationPostalCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property OrganizationCountry() As String
            Get
                Return Me.organizationCountryField
            End Get
            Set
                Me.organizationCountryField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property OrganizationCountryCode() As String
            Get
                Return Me.organizationCountryCodeField
            End Get
            Set
                Me.organizationCountryCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType integer tells the serializer the XML type while the property stays String. The
        ''' value must therefore be decimal integer text, for example "250", not "250 staff".
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property EmployeesRange() As String
            Get
                Return Me.employeesRangeField
            End Get
            Set
                Me.employeesRangeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Exact headcount, stored as integer text. It is separate from EmployeesRange, which
        ''' carries its own integer value.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property Employees() As String
            Get
                Return Me.employeesField
            End Get
            Set
                Me.employeesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Another integer-typed string. An unset value is Nothing, so the attribute is omitted
        ''' rather than written as zero.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property EventsPerYear() As String
            Get
                Return Me.eventsPerYearField
            End Get
            Set
                Me.eventsPerYearField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A plain string attribute without the integer DataType, so non-numeric text is written as
        ''' given.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SingleDayEvents() As String
            Get
                Return Me.singleDayEventsField
            End Get
            Set
                Me.singleDayEventsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property MultiDayEvents() As String
            Get
                Return Me.multiDayEventsField
            End Get
            Set
                Me.multiDayEventsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This property and AverageAttendeesPerEvent below form one of four range and count pairs.
        ''' Each member of a pair serializes independently.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property AverageAttendeesPerEventRange() As String
            Get
                Return Me.averageAttendeesPerEventRangeField
            End Get
            Set
                Me.averageAttendeesPerEventRangeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property AverageAttendeesPerEvent() As String
            Get
                Return Me.averageAttendeesPerEventField
            End Get
            Set
                Me.averageAttendeesPerEventField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Room nights per event follows the same range and count pairing as attendees, with both
        ''' sides typed integer.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property AverageRoomNightsPerEventRange() As String
            Get
                Return Me.averageRoomNightsPerEventRangeField
            End Get
            Set
                Me.averageRoomNightsPerEventRangeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property AverageRoomNightsPerEvent() As String
            Get
                Return Me.averageRoomNightsPerEventField
            End Get
            Set
                Me.averageRoomNightsPerEventField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The yearly totals are stored as given; nothing multiplies events per year by averages to
        ''' fill them in.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property TotalAttendeesPerYearRange() As String
            Get
                Return Me.totalAttendeesPerYearRangeField
            End Get
            Set
                Me.totalAttendeesPerYearRangeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property TotalAttendeesPerYear() As String
            Get
                Return Me.totalAttendeesPerYearField
            End Get
            Set
                Me.totalAttendeesPerYearField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property TotalRoomNightsPerYearRange() As String
            Get
                Return Me.totalRoomNightsPerYearRangeField
            End Get
            Set
                Me.totalRoomNightsPerYearRangeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The last integer-typed member of the organization profile; as with the others, Nothing
        ''' means the attribute is not written.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property TotalRoomNightsPerYear() As String
            Get
                Return Me.totalRoomNightsPerYearField
            End Get
            Set
                Me.totalRoomNightsPerYearField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A free-text summary attribute that closes the organization profile; no length limit is
        ''' applied here.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property OrganizationInformation() As String
            Get
                Return Me.organizationInformationField
            End Get
            Set
                ' Stores the text unchanged; line breaks inside it are written as attribute
                ' content by the serializer.
                Me.organizationInformationField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThrough(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class RFPKeyContactInfo
        Inherits KeyContactInfo
        
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ProposalKeyContactInfo)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RFPKeyContactInfo)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class KeyContactInfo
        
        ''' <summary>
        ''' KeyContactInfo holds all contact fields for both its RFP and proposal subclasses. A
        ''' field added here appears in the XML of both derived types.
        ''' </summary>
        Private keyContactFirstNameField As String
        
        Private keyContactLastNameField As String
        
        Private keyContactTitleField As String
        
        ''' <summary>
        ''' Kept as plain text; no email format check is made when it is set or serialized.
        ''' </summary>
        Private keyContactEmailAddressField As String
        
        ''' <summary>
        ''' Phone, fax and mobile are free strings, so any punctuation or extension text is kept
        ''' verbatim.
        ''' </summary>
        Private keyContactPhoneField As String
        
        Private keyContactFaxField As String
        
        Private keyContactMobilePhoneField As String
        
        ''' <summary>
        ''' The contact's own organization, independent of RFPOrganizationInfo.Organization; the two
        ''' are not linked in this code.
        ''' </summary>
        Private keyContactOrganizationField As String
        
        ''' <summary>
        ''' Website text is stored as given, with no check that it is a well-formed address.
        ''' </summary>
        Private keyContactOrganizationWebsiteField As String
        
        ''' <summary>
        ''' The contact address mirrors the organization address layout, with three lines plus city,
        ''' state, code and country attributes.
        ''' </summary>
        Private keyContactAddress1Field As String
        
        Private keyContactAddress2Field As String
        
        Private keyContactAddress3Field As String
        
        Private keyContactCityField As String
        
        Private keyContactStateField As String
        
        Private keyContactStateCodeField As String
        
        Private keyContactPostalCodeField As String
        
        Private keyContactCountryField As String
        
        Private keyContactCountryCodeField As String
        
        ''' <summary>
        ''' Free text that closes the contact record; like the rest, it becomes one attribute.
        ''' </summary>
        Private keyContactAdditionalInformationField As String
        
        ''' <summary>
        ''' The attribute name is the property name, so a first name of "Ana" is written as
        ''' KeyContactFirstName="Ana".
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property KeyContactFirstName() As String
            Get
                ' The getter has no fallback value. A missing attribute on input leaves this
                ' Nothing after deserialization.
                Return Me.keyContactFirstNameField
            End Get
            Set
                ' The setter stores the reference as is, with no trimming or validation; an empty
                ' string still produces an empty attribute.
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
        ''' The email text is written back exactly as stored.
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
        
        ''' <summary>
        ''' The contact's organization name becomes its own attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property KeyContactOrganization() As String
            Get
                Return Me.keyContactOrganizationField
            End Get
            Set
                Me.keyContactOrganizationField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property KeyContactOrganizationWebsite() As String
            Get
                Return Me.keyContactOrganizationWebsiteField
            End Get
            Set
                Me.keyContactOrganizationWebsiteField = value
            End Set
        End Property
        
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
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property KeyContactState() As String
            Get
                Return Me.keyContactStateField
            End Get
            Set
                Me.keyContactStateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The state code is separate from KeyContactState, just as in the organization record;
        ''' each is written only if it is non-Nothing.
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
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property KeyContactPostalCode() As String
            Get
                Return Me.keyContactPostalCodeField
            End Get
            Set
                Me.keyContactPostalCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property KeyContactCountry() As String
            Get
                Return Me.keyContactCountryField
            End Get
            Set
                Me.keyContactCountryField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property KeyContactCountryCode() As String
            Get
                Return Me.keyContactCountryCodeField
            End Get
            Set
                Me.keyContactCountryCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The last contact attribute. The RFP and proposal subclasses inherit it without change.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property KeyContactAdditionalInformation() As String
            Get
                Return Me.keyContactAdditionalInformationField
            End Get
            Set
                Me.keyContactAdditionalInformationField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThrough(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class ProposalKeyContactInfo
        Inherits KeyContactInfo
        
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class RFPEventRequirementInfo
        
        ''' <summary>
        ''' Holds meeting-room rows. Nothing writes no MeetingRoomDetail elements at all; an array
        ''' of three writes three sibling elements.
        ''' </summary>
        Private meetingRoomDetailField() As RFPMeetingRoomDetail
        
        ''' <summary>
        ''' Double cannot be Nothing, so an unset budget reads 0. The Specified flag below is what
        ''' marks whether the budget exists.
        ''' </summary>
        Private foodAndBeverageBudgetField As Double
        
        ''' <summary>
        ''' Pairs with the budget by the XmlSerializer naming rule of member name plus "Specified".
        ''' While it is False, the budget attribute is skipped on write.
        ''' </summary>
        Private foodAndBeverageBudgetFieldSpecified As Boolean
        
        Private totalMeetingRoomsField As String
        
        Private meetingRoomSizeTypeField As String
        
        Private meetingRoomAdditionalInformationField As String
        
        Private amenityAdditionalInformationField As String
        
        ''' <summary>
        ''' XmlElement with an explicit name flattens the array. Each item becomes a
        ''' MeetingRoomDetail child directly under the owner, with no wrapping element, in array
        ''' order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("MeetingRoomDetail")>  _
        Public Property MeetingRoomDetail() As RFPMeetingRoomDetail()
            Get
                ' Returns the live array, so changes to its items through this reference change
                ' what is later serialized.
                Return Me.meetingRoomDetailField
            End Get
            Set
                Me.meetingRoomDetailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as an xs:double attribute in culture-invariant form, so 1500.5 becomes "1500.5"
        ''' whatever the machine's locale.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property FoodAndBeverageBudget() As Double
            Get
                Return Me.foodAndBeverageBudgetField
            End Get
            Set
                ' Setting the budget does not raise FoodAndBeverageBudgetSpecified. Setting 1500
                ' with the flag still False sends no budget, so callers must set both.
                Me.foodAndBeverageBudgetField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer still consults it for the
        ''' paired attribute and sets it to True when the attribute is present on input.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FoodAndBeverageBudgetSpecified() As Boolean
            Get
                Return Me.foodAndBeverageBudgetFieldSpecified
            End Get
            Set
                Me.foodAndBeverageBudgetFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The room count is integer text, kept as String so the unbounded schema integer fits.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property TotalMeetingRooms() As String
            Get
                Return Me.totalMeetingRoomsField
            End Get
            Set
                Me.totalMeetingRoomsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A free string. It is unrelated to the integer RoomSize on each detail row.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property MeetingRoomSizeType() As String
            Get
                Return Me.meetingRoomSizeTypeField
            End Get
            Set
                Me.meetingRoomSizeTypeField = value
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
        
        ''' <summary>
        ''' Amenity notes share this element with the meeting-room notes, as two separate
        ''' attributes.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AmenityAdditionalInformation() As String
            Get
                Return Me.amenityAdditionalInformationField
            End Get
            Set
                Me.amenityAdditionalInformationField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class RFPMeetingRoomDetail
        
        ''' <summary>
        ''' Integer text for the event day. Nothing here checks that day numbers are unique or in
        ''' order across rows.
        ''' </summary>
        Private dayNumberField As String
        
        ''' <summary>
        ''' Date defaults to its minimum value when unset. StartTimeSpecified is what keeps that
        ''' default out of the XML.
        ''' </summary>
        Private startTimeField As Date
        
        ''' <summary>
        ''' This flag and the end-time flag are independent, so a row may carry a start time with no
        ''' end time, or the reverse.
        ''' </summary>
        Private startTimeFieldSpecified As Boolean
        
        Private endTimeField As Date
        
        Private endTimeFieldSpecified As Boolean
        
        Private agendaItemField As String
        
        Private agendaItemTypeField As String
        
        Private setupTypeField As String
        
        Private roomSizeField As String
        
        Private numberOfPeopleField As String
        
        Private twentyFourHourHoldField As Boolean
        
        Private twentyFourHourHoldFieldSpecified As Boolean
        
        Private meetingRoomNoteField As String
        
        Private locatedAtHostHotelOrConventionCenterField As Boolean
        
        Private locatedAtHostHotelOrConventionCenterFieldSpecified As Boolean
        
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
        ''' Written as an xs:dateTime attribute, so both the date and the time of day are carried,
        ''' not just the clock time.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StartTime() As Date
            Get
                Return Me.startTimeField
            End Get
            Set
                ' Setting the time leaves StartTimeSpecified as it was; it must be set to True for
                ' the value to be sent.
                Me.startTimeField = value
            End Set
        End Property
        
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
        ''' No check ties EndTime to StartTime, so an end earlier than the start is stored and
        ''' serialized as given.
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
        ''' Hidden from the XML by XmlIgnore. On read it is True only when an EndTime attribute was
        ''' present.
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
        ''' The agenda item and its type are two plain strings with no fixed value list here.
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
        
        ''' <summary>
        ''' The setup style is free text, passed through unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SetupType() As String
            Get
                Return Me.setupTypeField
            End Get
            Set
                Me.setupTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer text, in contrast to the string MeetingRoomSizeType on the parent requirement.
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
        ''' Headcount for this row as integer text. An unset value omits the attribute rather than
        ''' sending zero.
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
        ''' Written as "true" or "false". Together with its Specified flag this gives three states:
        ''' yes, no, or not stated.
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
        
        ''' <summary>
        ''' Without this flag, an unset hold would be indistinguishable from an explicit False,
        ''' because Boolean defaults to False.
        ''' </summary>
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
        ''' A free-text note for this meeting-room row only.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property MeetingRoomNote() As String
            Get
                Return Me.meetingRoomNoteField
            End Get
            Set
                Me.meetingRoomNoteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same three-state pattern as TwentyFourHourHold: the value is written only when its
        ''' Specified flag below is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property LocatedAtHostHotelOrConventionCenter() As Boolean
            Get
                Return Me.locatedAtHostHotelOrConventionCenterField
            End Get
            Set
                Me.locatedAtHostHotelOrConventionCenterField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LocatedAtHostHotelOrConventionCenterSpecified() As Boolean
            Get
                Return Me.locatedAtHostHotelOrConventionCenterFieldSpecified
            End Get
            Set
                ' Set by the serializer on read when the attribute exists, and by callers before
                ' writing; nothing else changes it.
                Me.locatedAtHostHotelOrConventionCenterFieldSpecified = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class RFPSleepRoomInfo
        
        ''' <summary>
        ''' Per-day sleeping-room rows. Each array item becomes a SleepRoomDetail child element.
        ''' </summary>
        Private sleepRoomDetailField() As RFPSleepRoomDetail
        
        ''' <summary>
        ''' The occupancy rows form a second flattened list under the same parent, with element
        ''' names distinct from the sleep-room rows.
        ''' </summary>
        Private occupancyPerRoomDetailField() As RFPOccupancyPerRoomDetail
        
        ''' <summary>
        ''' An unset check-in date holds Date's minimum value. CheckInDateSpecified decides whether
        ''' the date is sent.
        ''' </summary>
        Private checkInDateField As Date
        
        Private checkInDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' The nightly rate budget is a Double with its own Specified flag, the same pattern as the
        ''' food and beverage budget.
        ''' </summary>
        Private budgetedRoomRateField As Double
        
        Private budgetedRoomRateFieldSpecified As Boolean
        
        Private sleepRoomAdditionalInformationField As String
        
        ''' <summary>
        ''' A Nothing array writes no SleepRoomDetail elements, which is the only way to send none
        ''' without an empty list.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("SleepRoomDetail")>  _
        Public Property SleepRoomDetail() As RFPSleepRoomDetail()
            Get
                Return Me.sleepRoomDetailField
            End Get
            Set
                Me.sleepRoomDetailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each RFPOccupancyPerRoomDetail item is written as an OccupancyPerRoomDetail element,
        ''' taking its name from this attribute rather than the class name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("OccupancyPerRoomDetail")>  _
        Public Property OccupancyPerRoomDetail() As RFPOccupancyPerRoomDetail()
            Get
                Return Me.occupancyPerRoomDetailField
            End Get
            Set
                Me.occupancyPerRoomDetailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Carried as an xs:dateTime attribute, as with the meeting-room times.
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
        Public Property BudgetedRoomRate() As Double
            Get
                Return Me.budgetedRoomRateField
            End Get
            Set
                ' Storing a rate of 189 leaves BudgetedRoomRateSpecified unchanged, so the rate is
                ' sent only once that flag is True.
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
        
        ''' <summary>
        ''' A free-text note that covers the whole sleeping-room block rather than one day.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SleepRoomAdditionalInformation() As String
            Get
                Return Me.sleepRoomAdditionalInformationField
            End Get
            Set
                Me.sleepRoomAdditionalInformationField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class RFPSleepRoomDetail
        
        ''' <summary>
        ''' Day index as integer text. It is kept alongside Date, and nothing checks that the two
        ''' agree.
        ''' </summary>
        Private dayNumberField As String
        
        ''' <summary>
        ''' The field is named dateField because Date is a Visual Basic keyword and type name.
        ''' </summary>
        Private dateField As Date
        
        Private dateFieldSpecified As Boolean
        
        Private anyRoomQuantityField As String
        
        Private singleRoomQuantityField As String
        
        Private doubleRoomQuantityField As String
        
        Private suiteQuantityField As String
        
        Private sleepRoomNoteField As String
        
        Private staffRoomQuantityField As String
        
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
        ''' The brackets escape the Date keyword so it can be a property name. The serialized
        ''' attribute is still named Date.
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
        ''' Pairs with Date by the Specified naming rule, so the date attribute is written only when
        ''' this is True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property [DateSpecified]() As Boolean
            Get
                Return Me.dateFieldSpecified
            End Get
            Set
                Me.dateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any, single, double, suite and staff quantities are independent integer-text counts. No
        ''' total is kept, so summing them is left to the caller.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property AnyRoomQuantity() As String
            Get
                Return Me.anyRoomQuantityField
            End Get
            Set
                Me.anyRoomQuantityField = value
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
        
        ''' <summary>
        ''' "40" here and "10" in SuiteQuantity are sent as two separate attributes; neither
        ''' includes the other.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property DoubleRoomQuantity() As String
            Get
                Return Me.doubleRoomQuantityField
            End Get
            Set
                Me.doubleRoomQuantityField = value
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
        
        ''' <summary>
        ''' A per-day note, separate from SleepRoomAdditionalInformation on the parent block.
        ''' </summary>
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
        ''' The staff room count is integer text, like the other quantities on this row.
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class RFPOccupancyPerRoomDetail
        
        ''' <summary>
        ''' A room type paired with an occupancy string. Both are plain text, so an occupancy such
        ''' as "2" is not typed as a number here.
        ''' </summary>
        Private roomTypeField As String
        
        Private occupancyField As String
        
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
        ''' Unlike the integer-typed counts elsewhere, this has no DataType, so any text is accepted
        ''' and written.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Occupancy() As String
            Get
                Return Me.occupancyField
            End Get
            Set
                Me.occupancyField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class RFPAttachmentDetail
        Inherits AttachmentDetail
        
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ProposalAttachmentDetail)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RFPAttachmentDetail)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class AttachmentDetail
        
        ''' <summary>
        ''' AttachmentDetail carries the file fields for both its RFP and proposal subclasses.
        ''' XmlInclude on the base lets either one stand where an AttachmentDetail is expected.
        ''' </summary>
        Private fileNameField As String
        
        Private fileTypeField As String
        
        ''' <summary>
        ''' The size is integer text. The unit is not fixed by this class.
        ''' </summary>
        Private fileSizeField As String
        
        ''' <summary>
        ''' The upload time has the usual Date default. The paired flag decides whether it is
        ''' serialized.
        ''' </summary>
        Private uploadedDateField As Date
        
        Private uploadedDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' The file location is stored as text with no format check; the class never fetches or
        ''' opens it.
        ''' </summary>
        Private fileUrlField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property FileName() As String
            Get
                Return Me.fileNameField
            End Get
            Set
                Me.fileNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property FileType() As String
            Get
                Return Me.fileTypeField
            End Get
            Set
                Me.fileTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With a value such as "20480" the attribute is written as FileSize="20480"; text that is
        ''' not an integer does not match the declared schema type.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property FileSize() As String
            Get
                Return Me.fileSizeField
            End Get
            Set
                Me.fileSizeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property UploadedDate() As Date
            Get
                Return Me.uploadedDateField
            End Get
            Set
                Me.uploadedDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Hidden from the XML. It is True after reading only if the UploadedDate attribute was
        ''' present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property UploadedDateSpecified() As Boolean
            Get
                Return Me.uploadedDateFieldSpecified
            End Get
            Set
                Me.uploadedDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The value is written verbatim as an attribute, so characters such as ampersands are
        ''' escaped by the XML writer, not here.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property FileUrl() As String
            Get
                Return Me.fileUrlField
            End Get
            Set
                Me.fileUrlField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class ProposalAttachmentDetail
        Inherits AttachmentDetail
        
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ProposalSurveyDetail)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class RFPQuestionDetail
        
        ''' <summary>
        ''' The question id is a string, so ids that are not numeric are kept as received.
        ''' </summary>
        Private questionIdField As String
        
        Private questionTypeField As String
        
        Private questionTextField As String
        
        ''' <summary>
        ''' These three attributes are inherited by ProposalSurveyDetail. A survey entry therefore
        ''' carries its question's id, type and text alongside its answers.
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
        
        ''' <summary>
        ''' The question type is free text; nothing here changes how answers are stored based on it.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property QuestionType() As String
            Get
                Return Me.questionTypeField
            End Get
            Set
                Me.questionTypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property QuestionText() As String
            Get
                Return Me.questionTextField
            End Get
            Set
                Me.questionTextField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class ProposalSurveyDetail
        Inherits RFPQuestionDetail
        
        ''' <summary>
        ''' The answers to one question. A question with several parts or columns holds one
        ''' ProposalAnswer per cell.
        ''' </summary>
        Private answerField() As ProposalAnswer
        
        ''' <summary>
        ''' Each item is written as an Answer child element under the survey entry, while the
        ''' inherited question fields stay attributes of the entry itself.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Answer")>  _
        Public Property Answer() As ProposalAnswer()
            Get
                ' Returns the stored array or Nothing. A question with no answers read from the
                ' XML may come back without any answer items.
                Return Me.answerField
            End Get
            Set
                Me.answerField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class ProposalAnswer
        
        ''' <summary>
        ''' The part and column strings identify where this answer sits within a multi-part or grid
        ''' question; both are kept as raw text.
        ''' </summary>
        Private answerPartField As String
        
        Private answerColumnField As String
        
        ''' <summary>
        ''' The chosen or typed answer text. AnswerOther and AnswerComment hold any extra text
        ''' separately, so one answer can carry all three.
        ''' </summary>
        Private answerTextField As String
        
        Private answerOtherField As String
        
        Private answerCommentField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AnswerPart() As String
            Get
                Return Me.answerPartField
            End Get
            Set
                Me.answerPartField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AnswerColumn() As String
            Get
                Return Me.answerColumnField
            End Get
            Set
                Me.answerColumnField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An attribute named after the property, for example AnswerText="Yes".
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AnswerText() As String
            Get
                Return Me.answerTextField
            End Get
            Set
                Me.answerTextField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AnswerOther() As String
            Get
                Return Me.answerOtherField
            End Get
            Set
                Me.answerOtherField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The comment is the last answer attribute and is omitted when Nothing, like every string
        ''' member in these classes.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AnswerComment() As String
            Get
                Return Me.answerCommentField
            End Get
            Set
                Me.answerCommentField = value
            End Set
        End Property
    End Class
    
End Namespace
