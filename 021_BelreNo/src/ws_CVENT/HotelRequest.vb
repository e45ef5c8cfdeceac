' Models one hotel room request for a requester as an element that XmlSerializer reads and writes
' in the 2006-11 schema namespace. It covers the hotel and room, the stay dates, preferences,
' roommate details, billing instructions and audit fields. Nested survey answers are repeated
' TravelSurveyDetail child elements, and every other member is an attribute of the request
' element. Each Date, Boolean and Decimal member has an XmlIgnore Specified flag that controls
' whether it is written and records whether it was read, so a default value can be told apart from
' an absent one. String members are simply left out when they are Nothing.
Imports BelreNo.ws_CVENT
Namespace ws_CVENT
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
Partial Public Class HotelRequest
    
    ''' <summary>
    ''' Nothing and an empty array both produce no child elements on output. Reading XML with no
    ''' such elements leaves this Nothing rather than an empty array.
    ''' </summary>
    Private travelSurveyDetailField() As TravelSurveyDetail
        
    ''' <summary>
    ''' RequesterId and RequesterType are plain strings, held separately from the first and last
    ''' name fields, and nothing here checks them against each other.
    ''' </summary>
    Private requesterIdField As String
        
    Private requesterTypeField As String
        
    Private requesterFirstNameField As String
        
    Private requesterLastNameField As String
        
    ''' <summary>
    ''' The hotel and the room are each given by both a name and a code. The class keeps all four
    ''' values and never looks one up from another.
    ''' </summary>
    Private hotelNameField As String
        
    Private hotelCodeField As String
        
    Private roomNameField As String
        
    Private roomCodeField As String
        
    ''' <summary>
    ''' Quantity is held as text, so no numeric check or conversion happens here, and a value such
    ''' as 2 passes through unchanged as a string.
    ''' </summary>
    Private quantityField As String
        
    Private roommateRequestField As String
        
    Private specialNeedsField As String
        
    Private rewardsCodeField As String
        
    ''' <summary>
    ''' Check-in and check-out are separate attributes with separate flags. Nothing here orders
    ''' them, so a check-out date earlier than the check-in date is carried as given.
    ''' </summary>
    Private checkinDateField As Date

    Private checkinDateFieldSpecified As Boolean

    Private checkoutDateField As Date

    Private checkoutDateFieldSpecified As Boolean

    ''' <summary>
    ''' Booleans default to False, which is also a real answer. The Specified flags are what
    ''' separate "not smoking" from "not stated".
    ''' </summary>
    Private smokingField As Boolean

    Private smokingFieldSpecified As Boolean

    Private cancelledField As Boolean

    Private cancelledFieldSpecified As Boolean

    Private statusField As String
        
    Private confirmationNumberField As String
        
    Private handicapField As Boolean

    Private handicapFieldSpecified As Boolean

    Private shareRoomField As Boolean

    Private shareRoomFieldSpecified As Boolean

    Private roommateLeaderField As Boolean

    Private roommateLeaderFieldSpecified As Boolean

    ''' <summary>
    ''' Gender is text, not an enumeration, so any value is accepted and written as given.
    ''' </summary>
    Private genderField As String
        
    Private totalAmountField As Decimal

    Private totalAmountFieldSpecified As Boolean

    Private currencyCodeField As String
        
    Private roomChargeField As Boolean

    Private roomChargeFieldSpecified As Boolean

    Private roomTaxBillingInstructionsField As String
        
    Private incidentalBillingInstructionsField As String
        
    Private lastModifiedByField As String
        
    ''' <summary>
    ''' The last-modified date and LastModifiedBy are independent. The date is controlled by its
    ''' flag, while LastModifiedBy is a string written whenever it is non-null.
    ''' </summary>
    Private hotelLastModifiedDateField As Date

    Private hotelLastModifiedDateFieldSpecified As Boolean

        
        ''' <summary>
        ''' XmlElement with a name and no XmlArray wrapper means each entry appears as its own
        ''' TravelSurveyDetail element directly inside the request, in array order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("TravelSurveyDetail")>  _
        Public Property TravelSurveyDetail() As TravelSurveyDetail()
            Get
                Return Me.travelSurveyDetailField
            End Get
            Set
                Me.travelSurveyDetailField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RequesterId() As String
            Get
                Return Me.requesterIdField
            End Get
            Set
                Me.requesterIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RequesterType() As String
            Get
                Return Me.requesterTypeField
            End Get
            Set
                Me.requesterTypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RequesterFirstName() As String
            Get
                Return Me.requesterFirstNameField
            End Get
            Set
                Me.requesterFirstNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RequesterLastName() As String
            Get
                Return Me.requesterLastNameField
            End Get
            Set
                Me.requesterLastNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property HotelName() As String
            Get
                Return Me.hotelNameField
            End Get
            Set
                Me.hotelNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property HotelCode() As String
            Get
                Return Me.hotelCodeField
            End Get
            Set
                Me.hotelCodeField = value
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
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RoomCode() As String
            Get
                Return Me.roomCodeField
            End Get
            Set
                Me.roomCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Quantity() As String
            Get
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
            End Set
        End Property
        
        ''' <summary>
        ''' RoommateRequest is free text and holds no reference to another HotelRequest object.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RoommateRequest() As String
            Get
                Return Me.roommateRequestField
            End Get
            Set
                Me.roommateRequestField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SpecialNeeds() As String
            Get
                Return Me.specialNeedsField
            End Get
            Set
                Me.specialNeedsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RewardsCode() As String
            Get
                Return Me.rewardsCodeField
            End Get
            Set
                Me.rewardsCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as an xs:dateTime attribute only when CheckinDateSpecified is True. On read, a
        ''' missing attribute leaves Date.MinValue.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CheckinDate() As Date
            Get
                Return Me.checkinDateField
            End Get
            Set
                Me.checkinDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting CheckinDate does not set this flag. Both must be assigned for the date to reach
        ''' the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CheckinDateSpecified() As Boolean
            Get
                Return Me.checkinDateFieldSpecified
            End Get
            Set
                Me.checkinDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' CheckoutDate has its own flag, so a request can carry a check-in date without a
        ''' check-out date.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CheckoutDate() As Date
            Get
                Return Me.checkoutDateField
            End Get
            Set
                Me.checkoutDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reading XML without CheckoutDate leaves this False, and a caller should test it before
        ''' relying on CheckoutDate.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CheckoutDateSpecified() As Boolean
            Get
                Return Me.checkoutDateFieldSpecified
            End Get
            Set
                Me.checkoutDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' For example, Smoking=False with SmokingSpecified True writes Smoking="false", while the
        ''' same value with the flag False writes nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Smoking() As Boolean
            Get
                Return Me.smokingField
            End Get
            Set
                Me.smokingField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SmokingSpecified() As Boolean
            Get
                Return Me.smokingFieldSpecified
            End Get
            Set
                Me.smokingFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Cancelled is independent of Status. Both can be present, and neither is derived from the
        ''' other here.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Cancelled() As Boolean
            Get
                Return Me.cancelledField
            End Get
            Set
                Me.cancelledField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CancelledSpecified() As Boolean
            Get
                Return Me.cancelledFieldSpecified
            End Get
            Set
                Me.cancelledFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        ''' <summary>
        ''' ConfirmationNumber is text, so leading zeros or letters are kept unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ConfirmationNumber() As String
            Get
                Return Me.confirmationNumberField
            End Get
            Set
                Me.confirmationNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Handicap, ShareRoom and RoommateLeader all follow the same pattern: a Boolean value plus
        ''' its own Specified flag.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Handicap() As Boolean
            Get
                Return Me.handicapField
            End Get
            Set
                Me.handicapField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property HandicapSpecified() As Boolean
            Get
                Return Me.handicapFieldSpecified
            End Get
            Set
                Me.handicapFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Controlled by ShareRoomSpecified. If that flag is not set, the attribute is left out
        ''' even when ShareRoom is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ShareRoom() As Boolean
            Get
                Return Me.shareRoomField
            End Get
            Set
                Me.shareRoomField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ShareRoomSpecified() As Boolean
            Get
                Return Me.shareRoomFieldSpecified
            End Get
            Set
                Me.shareRoomFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' RoommateLeader is stored independently of ShareRoom and RoommateRequest, and no rule
        ''' here ties a leader flag to a shared room.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RoommateLeader() As Boolean
            Get
                Return Me.roommateLeaderField
            End Get
            Set
                Me.roommateLeaderField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RoommateLeaderSpecified() As Boolean
            Get
                Return Me.roommateLeaderFieldSpecified
            End Get
            Set
                Me.roommateLeaderFieldSpecified = value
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
        ''' Controlled by TotalAmountSpecified, so a total of 0 is only sent when that flag is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property TotalAmount() As Decimal
            Get
                Return Me.totalAmountField
            End Get
            Set
                Me.totalAmountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TotalAmountSpecified() As Boolean
            Get
                Return Me.totalAmountFieldSpecified
            End Get
            Set
                Me.totalAmountFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' CurrencyCode is a plain string beside TotalAmount. It is written even when the amount
        ''' itself is left out.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CurrencyCode() As String
            Get
                Return Me.currencyCodeField
            End Get
            Set
                Me.currencyCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' RoomCharge is a Boolean with its own flag, separate from the two billing-instruction
        ''' strings that follow.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RoomCharge() As Boolean
            Get
                Return Me.roomChargeField
            End Get
            Set
                Me.roomChargeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RoomChargeSpecified() As Boolean
            Get
                Return Me.roomChargeFieldSpecified
            End Get
            Set
                Me.roomChargeFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The billing instructions are free-text attributes, and this class does no length or
        ''' format check on them.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RoomTaxBillingInstructions() As String
            Get
                Return Me.roomTaxBillingInstructionsField
            End Get
            Set
                Me.roomTaxBillingInstructionsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property IncidentalBillingInstructions() As String
            Get
                Return Me.incidentalBillingInstructionsField
            End Get
            Set
                Me.incidentalBillingInstructionsField = value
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
        ''' Controlled by HotelLastModifiedDateSpecified. Reading XML without this attribute leaves
        ''' Date.MinValue and the flag False.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property HotelLastModifiedDate() As Date
            Get
                Return Me.hotelLastModifiedDateField
            End Get
            Set
                Me.hotelLastModifiedDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like the other Specified members, XmlIgnore keeps this out of the XML, and the
        ''' serializer pairs it with HotelLastModifiedDate by name.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property HotelLastModifiedDateSpecified() As Boolean
            Get
                Return Me.hotelLastModifiedDateFieldSpecified
            End Get
            Set
                Me.hotelLastModifiedDateFieldSpecified = value
            End Set
        End Property
        
End Class
End Namespace
