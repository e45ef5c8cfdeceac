' Plain data classes that XmlSerializer maps to and from XML in the schema namespace set on each
' type: travel requests for cars and flights, booked flight details, survey answers attached to
' those requests, and appointments with their attendees. No class holds any logic. Each property
' reads or writes one private field, so every rule lives in the serialization attributes. Scalars
' travel as XML attributes and arrays as repeated child elements. The only links between types are
' the nested arrays: AirRequest and CarRequest hold TravelSurveyDetail items, each
' TravelSurveyDetail holds TravelAnswer items, and AirActual holds FlightDetail items.
Option Strict Off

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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class TravelSurveyDetail
        
        ''' <summary>
        ''' Holds the TravelAnswer items that appear as repeated Answer child elements. Like every
        ''' reference field here it starts as Nothing, so callers must check for Nothing before
        ''' looping over it after building an object by hand.
        ''' </summary>
        Private answerField() As TravelAnswer
        
        ''' <summary>
        ''' The four string fields below back XML attributes. When writing, a value of Nothing
        ''' leaves the attribute out, while an empty string is still written as an attribute with no
        ''' text, so the two cases reach the receiver differently.
        ''' </summary>
        Private surveyTypeField As String
        
        Private questionIdField As String
        
        Private questionCodeField As String
        
        Private questionTextField As String
        
        ''' <summary>
        ''' Because XmlElement names the item element "Answer" and there is no XmlArray wrapper,
        ''' each array entry is written as its own Answer element directly inside the survey detail
        ''' element. Changing this string changes the element name on the wire for both reading and
        ''' writing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Answer")>  _
        Public Property Answer() As TravelAnswer()
            Get
                ' Returns the stored array itself rather than a copy, so writing into its slots
                ' changes what will be serialized for this object.
                Return Me.answerField
            End Get
            Set
                ' Stores the caller's array reference without copying or validation. A Nothing
                ' element inside the array has no values to write, so callers should fill every
                ' slot before serializing.
                Me.answerField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlAttribute has no name argument here, so the XML attribute name is taken from the
        ''' property name. Renaming the property silently changes the attribute it reads and writes.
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
        ''' Kept as a string, so no numeric or format check is applied when an identifier arrives or
        ''' is sent.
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
        ''' A second way of identifying the question beside QuestionId. The class does not require
        ''' either one, and nothing checks that the two agree.
        ''' </summary>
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
        ''' Free text stored as received. XmlSerializer escapes characters such as quotes and
        ''' ampersands when writing the attribute value, so callers should not escape them
        ''' beforehand.
        ''' </summary>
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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class TravelAnswer
        
        ''' <summary>
        ''' TravelAnswer has no child elements: all five of its values are string attributes, and
        ''' any of them may be Nothing and so left out of the XML.
        ''' </summary>
        Private answerPartField As String
        
        Private answerColumnField As String
        
        Private answerTextField As String
        
        Private answerOtherField As String
        
        Private answerCommentField As String
        
        ''' <summary>
        ''' Names the part of a multi-part answer that this entry fills. The pairing with
        ''' AnswerColumn is left entirely to the caller, because no property here checks or combines
        ''' them.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AnswerPart() As String
            Get
                Return Me.answerPartField
            End Get
            Set
                Me.answerPartField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as text like every other answer value. Nothing converts it to a number, so
        ''' ordering or indexing by column is up to the caller.
        ''' </summary>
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
        ''' The main answer value, written as an attribute. Long or multi-line text is still one
        ''' attribute value, and line breaks inside it are subject to XML attribute whitespace
        ''' normalization when read back.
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
        
        ''' <summary>
        ''' Holds the text of an "other" choice separately from AnswerText, so code reading an
        ''' answer may need to look at both fields.
        ''' </summary>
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
        ''' An optional comment kept apart from the answer value itself. When it is Nothing, no
        ''' attribute is written.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class CarRequest
        
        ''' <summary>
        ''' Survey answers attached to this car request, written as repeated TravelSurveyDetail
        ''' child elements. The value is Nothing until it is assigned or filled by deserialization.
        ''' </summary>
        Private travelSurveyDetailField() As TravelSurveyDetail
        
        Private requestIdField As String
        
        Private requesterIdField As String
        
        Private requesterTypeField As String
        
        Private requesterFirstNameField As String
        
        Private requesterLastNameField As String
        
        ''' <summary>
        ''' Date is a value type and cannot be Nothing, so an unset pick-up date holds
        ''' Date.MinValue. Whether the attribute exists at all is tracked separately by the flag
        ''' below.
        ''' </summary>
        Private pickUpDateField As Date
        
        ''' <summary>
        ''' XmlSerializer links a Boolean member named after a value plus "Specified" to that value.
        ''' While this flag is False, PickUpDate is left out when writing, and reading an XML
        ''' document that carries the attribute sets the flag to True.
        ''' </summary>
        Private pickUpDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' The pick-up time is kept as separate text and is never merged into the time part of
        ''' pickUpDateField, so the two must be set together.
        ''' </summary>
        Private pickUpTimeField As String
        
        Private dropOffDateField As Date
        
        Private dropOffDateFieldSpecified As Boolean
        
        Private dropOffTimeField As String
        
        ''' <summary>
        ''' The car type and company are free text. No list of allowed values is enforced here.
        ''' </summary>
        Private rentalCarTypeField As String
        
        Private rentalCarCompanyField As String
        
        Private rewardsCodeField As String
        
        ''' <summary>
        ''' A Boolean defaults to False, and the receiver could not tell "not cancelled" from "not
        ''' sent" without the companion flag below.
        ''' </summary>
        Private cancelledField As Boolean
        
        ''' <summary>
        ''' Must be True for Cancelled to be written. For example, Cancelled = True with
        ''' CancelledSpecified = False sends no Cancelled attribute at all.
        ''' </summary>
        Private cancelledFieldSpecified As Boolean
        
        ''' <summary>
        ''' The status is plain text with no link to Cancelled. Setting one does not update the
        ''' other.
        ''' </summary>
        Private statusField As String
        
        Private confirmationNumberField As String
        
        Private lastModifiedByField As String
        
        ''' <summary>
        ''' The car's last-change time. It is written only when CarLastModifiedDateSpecified is
        ''' True, like the other Date fields.
        ''' </summary>
        Private carLastModifiedDateField As Date
        
        Private carLastModifiedDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' The element name "TravelSurveyDetail" equals the item type's name, so each survey entry
        ''' appears as a sibling element of that name inside the car request element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("TravelSurveyDetail")>  _
        Public Property TravelSurveyDetail() As TravelSurveyDetail()
            Get
                Return Me.travelSurveyDetailField
            End Get
            Set
                ' The caller's array is kept by reference. Later edits to it through another
                ' variable change this request's output.
                Me.travelSurveyDetailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' RequestId exists on CarRequest but not on AirRequest, so code shared between the two
        ''' request types cannot rely on this member.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RequestId() As String
            Get
                Return Me.requestIdField
            End Get
            Set
                Me.requestIdField = value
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
        
        ''' <summary>
        ''' Written as an XML dateTime value whenever PickUpDateSpecified is True. Setting this
        ''' property alone does not set that flag.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property PickUpDate() As Date
            Get
                Return Me.pickUpDateField
            End Get
            Set
                ' Assigning a date does not switch PickUpDateSpecified on. Callers must set both,
                ' or the date is dropped when writing.
                Me.pickUpDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. It only controls whether PickUpDate is
        ''' emitted.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PickUpDateSpecified() As Boolean
            Get
                Return Me.pickUpDateFieldSpecified
            End Get
            Set
                Me.pickUpDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' With Option Strict Off, assigning a Date to this String property compiles and converts
        ''' it to text using the current culture, which can differ between machines.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property PickUpTime() As String
            Get
                Return Me.pickUpTimeField
            End Get
            Set
                Me.pickUpTimeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Behaves like PickUpDate: the value is written only while DropOffDateSpecified is True.
        ''' Nothing checks that drop-off comes after pick-up.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property DropOffDate() As Date
            Get
                Return Me.dropOffDateField
            End Get
            Set
                Me.dropOffDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Pairs with DropOffDate under the same Specified rule. A drop-off date that is set but
        ''' has its flag left False never reaches the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DropOffDateSpecified() As Boolean
            Get
                Return Me.dropOffDateFieldSpecified
            End Get
            Set
                Me.dropOffDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as text alongside DropOffDate, as with PickUpTime.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property DropOffTime() As String
            Get
                Return Me.dropOffTimeField
            End Get
            Set
                Me.dropOffTimeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RentalCarType() As String
            Get
                Return Me.rentalCarTypeField
            End Get
            Set
                Me.rentalCarTypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RentalCarCompany() As String
            Get
                Return Me.rentalCarCompanyField
            End Get
            Set
                Me.rentalCarCompanyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' One rewards code for cars, while AirRequest offers three numbered slots.
        ''' </summary>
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
        ''' Only emitted when CancelledSpecified is True. After reading XML with no Cancelled
        ''' attribute, this property reads False and the flag shows that no value came.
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
        
        ''' <summary>
        ''' Hidden from XML by XmlIgnore, so it has to be set in code before serialization.
        ''' </summary>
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
        ''' The booking confirmation is text. Leading zeros or letters are kept as they are, because
        ''' nothing converts the value to a number.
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
        ''' Holds the last change time reported for the car request. Reading it while
        ''' CarLastModifiedDateSpecified is False gives Date.MinValue, not a real time.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CarLastModifiedDate() As Date
            Get
                Return Me.carLastModifiedDateField
            End Get
            Set
                Me.carLastModifiedDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set to True by deserialization when the attribute is present. Check it before trusting
        ''' CarLastModifiedDate.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CarLastModifiedDateSpecified() As Boolean
            Get
                Return Me.carLastModifiedDateFieldSpecified
            End Get
            Set
                Me.carLastModifiedDateFieldSpecified = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class AirRequest
        
        ''' <summary>
        ''' Survey answers for the air request, serialized like the ones on CarRequest as repeated
        ''' TravelSurveyDetail elements.
        ''' </summary>
        Private travelSurveyDetailField() As TravelSurveyDetail
        
        Private requesterIdField As String
        
        Private requesterTypeField As String
        
        Private requesterFirstNameField As String
        
        ''' <summary>
        ''' The middle name and suffix are separate optional attributes. FullName further down is
        ''' stored independently and is never built from these parts.
        ''' </summary>
        Private requesterMiddleNameField As String
        
        Private requesterLastNameField As String
        
        Private requesterSuffixField As String
        
        ''' <summary>
        ''' Identifier numbers are stored as text, so leading zeros survive a round trip.
        ''' </summary>
        Private redressNumberField As String
        
        Private knownTravelerNumberField As String
        
        ''' <summary>
        ''' A flight request carries exactly two fixed leg slots, Leg1 and Leg2, rather than an
        ''' array. A longer itinerary cannot be expressed by this class.
        ''' </summary>
        Private leg1OriginField As String
        
        Private leg1DestinationField As String
        
        ''' <summary>
        ''' Leg 1 date as a Date value. It defaults to Date.MinValue and is controlled by
        ''' leg1DateFieldSpecified.
        ''' </summary>
        Private leg1DateField As Date
        
        ''' <summary>
        ''' Backing flag for Leg1DateSpecified. It starts False, so a new request sends no Leg1Date
        ''' until it is set.
        ''' </summary>
        Private leg1DateFieldSpecified As Boolean
        
        Private leg1TimeField As String
        
        ''' <summary>
        ''' Leg 2 fields are independent of leg 1. A one-way request can leave them Nothing and keep
        ''' its Specified flag False.
        ''' </summary>
        Private leg2OriginField As String
        
        Private leg2DestinationField As String
        
        Private leg2DateField As Date
        
        Private leg2DateFieldSpecified As Boolean
        
        Private leg2TimeField As String
        
        ''' <summary>
        ''' The ticket, seat, meal and other preferences are free-text attributes with no
        ''' validation.
        ''' </summary>
        Private ticketTypeField As String
        
        Private seatTypeField As String
        
        Private mealTextField As String
        
        Private otherTextField As String
        
        ''' <summary>
        ''' Three numbered rewards code slots. Order and meaning across the slots are not checked
        ''' here, and each empty slot stays Nothing and is left out.
        ''' </summary>
        Private rewardsCode1Field As String
        
        Private rewardsCode2Field As String
        
        Private rewardsCode3Field As String
        
        ''' <summary>
        ''' Three ranked airline preference slots, handled exactly like the rewards codes.
        ''' </summary>
        Private airlinePreference1Field As String
        
        Private airlinePreference2Field As String
        
        Private airlinePreference3Field As String
        
        Private ageCategoryField As String
        
        ''' <summary>
        ''' Cancellation flag for the air request. Like the car request, it needs its Specified
        ''' companion to be written.
        ''' </summary>
        Private cancelledField As Boolean
        
        Private cancelledFieldSpecified As Boolean
        
        Private statusField As String
        
        Private plannerMemoField As String
        
        ''' <summary>
        ''' FullName is separate from the split name fields above, so the two can disagree if only
        ''' one is updated.
        ''' </summary>
        Private fullNameField As String
        
        ''' <summary>
        ''' Unlike the Date fields, the date of birth is a String, so it has no Specified companion
        ''' and no date parsing. The format is whatever text the caller supplies.
        ''' </summary>
        Private dateOfBirthField As String
        
        Private genderField As String
        
        Private lastModifiedByField As String
        
        ''' <summary>
        ''' Last change time for the air request, written only while
        ''' airLastModifiedDateFieldSpecified is True.
        ''' </summary>
        Private airLastModifiedDateField As Date
        
        Private airLastModifiedDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Each survey entry becomes a TravelSurveyDetail child element of the air request element,
        ''' with no wrapper.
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
        Public Property RequesterMiddleName() As String
            Get
                Return Me.requesterMiddleNameField
            End Get
            Set
                Me.requesterMiddleNameField = value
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
        Public Property RequesterSuffix() As String
            Get
                Return Me.requesterSuffixField
            End Get
            Set
                Me.requesterSuffixField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RedressNumber() As String
            Get
                Return Me.redressNumberField
            End Get
            Set
                Me.redressNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property KnownTravelerNumber() As String
            Get
                Return Me.knownTravelerNumberField
            End Get
            Set
                Me.knownTravelerNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The leg 1 origin as free text. Nothing here checks it against any code list.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Leg1Origin() As String
            Get
                Return Me.leg1OriginField
            End Get
            Set
                Me.leg1OriginField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Leg1Destination() As String
            Get
                Return Me.leg1DestinationField
            End Get
            Set
                Me.leg1DestinationField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Emitted as an XML dateTime only when Leg1DateSpecified is True. Assigning a date without
        ''' the flag leaves it unsent.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Leg1Date() As Date
            Get
                Return Me.leg1DateField
            End Get
            Set
                Me.leg1DateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML. XmlSerializer reads it to decide whether
        ''' Leg1Date is written, and sets it when the attribute is read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Leg1DateSpecified() As Boolean
            Get
                Return Me.leg1DateFieldSpecified
            End Get
            Set
                Me.leg1DateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Departure time text for leg 1, kept apart from Leg1Date's time part.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Leg1Time() As String
            Get
                Return Me.leg1TimeField
            End Get
            Set
                Me.leg1TimeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Start of the second leg. Nothing compares it with Leg1Destination, so a return trip is
        ''' just whatever the caller fills in.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Leg2Origin() As String
            Get
                Return Me.leg2OriginField
            End Get
            Set
                Me.leg2OriginField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Leg2Destination() As String
            Get
                Return Me.leg2DestinationField
            End Get
            Set
                Me.leg2DestinationField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date of leg 2. For a one-way request, leaving Leg2DateSpecified False keeps its
        ''' Date.MinValue default out of the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Leg2Date() As Date
            Get
                Return Me.leg2DateField
            End Get
            Set
                Me.leg2DateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be True for Leg2Date to appear. Reading XML without a Leg2Date attribute leaves it
        ''' False.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Leg2DateSpecified() As Boolean
            Get
                Return Me.leg2DateFieldSpecified
            End Get
            Set
                Me.leg2DateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Departure time text for leg 2, mirroring Leg1Time.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Leg2Time() As String
            Get
                Return Me.leg2TimeField
            End Get
            Set
                Me.leg2TimeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property TicketType() As String
            Get
                Return Me.ticketTypeField
            End Get
            Set
                Me.ticketTypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SeatType() As String
            Get
                Return Me.seatTypeField
            End Get
            Set
                Me.seatTypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property MealText() As String
            Get
                Return Me.mealTextField
            End Get
            Set
                Me.mealTextField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property OtherText() As String
            Get
                Return Me.otherTextField
            End Get
            Set
                Me.otherTextField = value
            End Set
        End Property
        
        ''' <summary>
        ''' First of the three rewards code slots. Each slot is written as a separate attribute, and
        ''' only when it is not Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RewardsCode1() As String
            Get
                Return Me.rewardsCode1Field
            End Get
            Set
                Me.rewardsCode1Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RewardsCode2() As String
            Get
                Return Me.rewardsCode2Field
            End Get
            Set
                Me.rewardsCode2Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RewardsCode3() As String
            Get
                Return Me.rewardsCode3Field
            End Get
            Set
                Me.rewardsCode3Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' First of three airline preference attributes. Any slot can be skipped, for example
        ''' filling only AirlinePreference2.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AirlinePreference1() As String
            Get
                Return Me.airlinePreference1Field
            End Get
            Set
                Me.airlinePreference1Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AirlinePreference2() As String
            Get
                Return Me.airlinePreference2Field
            End Get
            Set
                Me.airlinePreference2Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AirlinePreference3() As String
            Get
                Return Me.airlinePreference3Field
            End Get
            Set
                Me.airlinePreference3Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' The age category is text, separate from DateOfBirth. Neither value is derived from the
        ''' other.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AgeCategory() As String
            Get
                Return Me.ageCategoryField
            End Get
            Set
                Me.ageCategoryField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only together with CancelledSpecified = True, the same pattern as
        ''' CarRequest.Cancelled.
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
        
        ''' <summary>
        ''' Hidden from XML. It controls whether Cancelled is written and is set when Cancelled is
        ''' read.
        ''' </summary>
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
        ''' Free-text memo attribute. Like every string here, it is emitted whenever it is not
        ''' Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property PlannerMemo() As String
            Get
                Return Me.plannerMemoField
            End Get
            Set
                Me.plannerMemoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property FullName() As String
            Get
                Return Me.fullNameField
            End Get
            Set
                Me.fullNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Accepts any text. With Option Strict Off, assigning a Date compiles and is converted to
        ''' a culture-dependent string.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property DateOfBirth() As String
            Get
                Return Me.dateOfBirthField
            End Get
            Set
                Me.dateOfBirthField = value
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
        ''' Holds Date.MinValue until it is assigned or read from XML. Check
        ''' AirLastModifiedDateSpecified before using it.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AirLastModifiedDate() As Date
            Get
                Return Me.airLastModifiedDateField
            End Get
            Set
                Me.airLastModifiedDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Hidden from XML by XmlIgnore. It decides whether AirLastModifiedDate is written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AirLastModifiedDateSpecified() As Boolean
            Get
                Return Me.airLastModifiedDateFieldSpecified
            End Get
            Set
                Me.airLastModifiedDateFieldSpecified = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class AirActual
        
        ''' <summary>
        ''' The booked flight segments, each written as its own FlightDetail child element. The
        ''' count is open-ended, unlike the two fixed legs on AirRequest.
        ''' </summary>
        Private flightDetailField() As FlightDetail
        
        Private requesterIdField As String
        
        Private requesterTypeField As String
        
        Private nameField As String
        
        Private confirmationNumberField As String
        
        ''' <summary>
        ''' The amount is kept as a string, so nothing parses it as a number, applies a decimal
        ''' separator, or sums it. Callers must convert it themselves and pair it with CurrencyCode.
        ''' </summary>
        Private totalAmountField As String
        
        ''' <summary>
        ''' The currency of TotalAmount, as text. Nothing links the two fields.
        ''' </summary>
        Private currencyCodeField As String
        
        Private noteField As String
        
        ''' <summary>
        ''' A record locator for the whole booking. Each FlightDetail also has its own locator
        ''' field, and nothing keeps the two consistent.
        ''' </summary>
        Private gDSRecordLocatorField As String
        
        Private gDSNoteField As String
        
        Private lastModifiedByField As String
        
        ''' <summary>
        ''' Last change time for the booked itinerary, paired with the Specified flag below.
        ''' </summary>
        Private airActualLastModifiedDateField As Date
        
        ''' <summary>
        ''' Starts False. It is set to True by deserialization when the attribute is present, and
        ''' must be set in code before a value can be written.
        ''' </summary>
        Private airActualLastModifiedDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Serializes each array entry as a FlightDetail element directly inside the AirActual
        ''' element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("FlightDetail")>  _
        Public Property FlightDetail() As FlightDetail()
            Get
                Return Me.flightDetailField
            End Get
            Set
                ' Stores the array reference unchanged. Nothing checks that the array is non-empty
                ' or that its entries are in flight order.
                Me.flightDetailField = value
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
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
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
        ''' Plain text both ways. For example, "1,234.50" is kept exactly as written, not
        ''' reformatted.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property TotalAmount() As String
            Get
                Return Me.totalAmountField
            End Get
            Set
                Me.totalAmountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CurrencyCode() As String
            Get
                Return Me.currencyCodeField
            End Get
            Set
                Me.currencyCodeField = value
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
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property GDSRecordLocator() As String
            Get
                Return Me.gDSRecordLocatorField
            End Get
            Set
                Me.gDSRecordLocatorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property GDSNote() As String
            Get
                Return Me.gDSNoteField
            End Get
            Set
                Me.gDSNoteField = value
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
        ''' Read this only when AirActualLastModifiedDateSpecified is True. Otherwise it holds the
        ''' default Date.MinValue.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AirActualLastModifiedDate() As Date
            Get
                Return Me.airActualLastModifiedDateField
            End Get
            Set
                Me.airActualLastModifiedDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps it off the wire. Setting AirActualLastModifiedDate without also setting
        ''' this flag means the date is not written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AirActualLastModifiedDateSpecified() As Boolean
            Get
                Return Me.airActualLastModifiedDateFieldSpecified
            End Get
            Set
                Me.airActualLastModifiedDateFieldSpecified = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class FlightDetail
        
        Private airlineField As String
        
        Private flightNumberField As String
        
        ''' <summary>
        ''' Each end of a flight has both a name and a code field. They are independent strings, so
        ''' either may be present without the other.
        ''' </summary>
        Private originField As String
        
        Private originCodeField As String
        
        Private destinationField As String
        
        Private destinationCodeField As String
        
        ''' <summary>
        ''' Departure time as a Date. It is written only while departingFieldSpecified is True.
        ''' </summary>
        Private departingField As Date
        
        ''' <summary>
        ''' Backing flag that lets Departing be absent, since a Date field cannot hold Nothing.
        ''' </summary>
        Private departingFieldSpecified As Boolean
        
        ''' <summary>
        ''' Arrival time with its own Specified flag. Nothing checks that it comes after Departing.
        ''' </summary>
        Private arrivingField As Date
        
        Private arrivingFieldSpecified As Boolean
        
        Private seatNumberField As String
        
        Private ticketClassField As String
        
        ''' <summary>
        ''' The per-flight confirmation and locator are separate from the ones on AirActual.
        ''' </summary>
        Private flightConfirmationNumberField As String
        
        Private flightGDSRecordLocatorField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Airline() As String
            Get
                Return Me.airlineField
            End Get
            Set
                Me.airlineField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property FlightNumber() As String
            Get
                Return Me.flightNumberField
            End Get
            Set
                Me.flightNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Origin() As String
            Get
                Return Me.originField
            End Get
            Set
                Me.originField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property OriginCode() As String
            Get
                Return Me.originCodeField
            End Get
            Set
                Me.originCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Destination() As String
            Get
                Return Me.destinationField
            End Get
            Set
                Me.destinationField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property DestinationCode() As String
            Get
                Return Me.destinationCodeField
            End Get
            Set
                Me.destinationCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as an XML dateTime attribute when DepartingSpecified is True. After reading XML
        ''' without this attribute, it keeps Date.MinValue.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Departing() As Date
            Get
                Return Me.departingField
            End Get
            Set
                Me.departingField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps it out of the XML. It must be True for Departing to be sent.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DepartingSpecified() As Boolean
            Get
                Return Me.departingFieldSpecified
            End Get
            Set
                Me.departingFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same Specified rule as Departing. For example, a flight with only a departure known
        ''' keeps ArrivingSpecified False.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Arriving() As Date
            Get
                Return Me.arrivingField
            End Get
            Set
                Me.arrivingField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Hidden from XML. It is set when Arriving is read and controls whether Arriving is
        ''' written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ArrivingSpecified() As Boolean
            Get
                Return Me.arrivingFieldSpecified
            End Get
            Set
                Me.arrivingFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SeatNumber() As String
            Get
                Return Me.seatNumberField
            End Get
            Set
                Me.seatNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property TicketClass() As String
            Get
                Return Me.ticketClassField
            End Get
            Set
                Me.ticketClassField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property FlightConfirmationNumber() As String
            Get
                Return Me.flightConfirmationNumberField
            End Get
            Set
                Me.flightConfirmationNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property FlightGDSRecordLocator() As String
            Get
                Return Me.flightGDSRecordLocatorField
            End Get
            Set
                Me.flightGDSRecordLocatorField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class AppointmentAttendee
        Inherits CvObject
        
        ''' <summary>
        ''' AppointmentAttendee adds these attributes to the members it inherits from CvObject. All
        ''' of them are written as attributes on the same element.
        ''' </summary>
        Private entityTypeField As String
        
        Private appointmentIDField As String
        
        ''' <summary>
        ''' Boolean with a Specified companion, so "not an organizer" and "organizer status not
        ''' sent" remain different states.
        ''' </summary>
        Private isOrganizerField As Boolean
        
        Private isOrganizerFieldSpecified As Boolean
        
        Private appointmentAttendeeStatusField As String
        
        Private appointmentAttendeeNoteField As String
        
        ''' <summary>
        ''' Created and last-modified times each pair a Date with a flag, because Date cannot be
        ''' Nothing.
        ''' </summary>
        Private createdDateField As Date
        
        Private createdDateFieldSpecified As Boolean
        
        Private createdByField As String
        
        Private lastModifiedDateField As Date
        
        Private lastModifiedDateFieldSpecified As Boolean
        
        Private lastModifiedByField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EntityType() As String
            Get
                Return Me.entityTypeField
            End Get
            Set
                Me.entityTypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AppointmentID() As String
            Get
                Return Me.appointmentIDField
            End Get
            Set
                Me.appointmentIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only when IsOrganizerSpecified is True. For example, IsOrganizer = True with the
        ''' flag False sends nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property IsOrganizer() As Boolean
            Get
                Return Me.isOrganizerField
            End Get
            Set
                Me.isOrganizerField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag off the wire. Deserialization sets it when the IsOrganizer
        ''' attribute is present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IsOrganizerSpecified() As Boolean
            Get
                Return Me.isOrganizerFieldSpecified
            End Get
            Set
                Me.isOrganizerFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Status as free text. Nothing ties its values to IsOrganizer.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AppointmentAttendeeStatus() As String
            Get
                Return Me.appointmentAttendeeStatusField
            End Get
            Set
                Me.appointmentAttendeeStatusField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AppointmentAttendeeNote() As String
            Get
                Return Me.appointmentAttendeeNoteField
            End Get
            Set
                Me.appointmentAttendeeNoteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Creation time of the attendee record. It is emitted only with CreatedDateSpecified =
        ''' True.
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
        ''' Hidden from XML. It controls whether CreatedDate is written and reports whether it was
        ''' read.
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
        ''' Last change time. It holds Date.MinValue until it is assigned or read, and is sent only
        ''' with LastModifiedDateSpecified set.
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
        
        ''' <summary>
        ''' Hidden from XML by XmlIgnore. It switches LastModifiedDate on or off in the output.
        ''' </summary>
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class Appointment
        Inherits CvObject
        
        ''' <summary>
        ''' Appointment also extends CvObject. Its own members are attributes, with the event
        ''' identifier kept as a string.
        ''' </summary>
        Private eventIdField As String
        
        Private appointmentTitleField As String
        
        Private appointmentDescriptionField As String
        
        Private appointmentStatusField As String
        
        Private appointmentTypeField As String
        
        Private appointmentLocationField As String
        
        ''' <summary>
        ''' Start and end are Date values with Specified flags, so either can be left out of the
        ''' XML.
        ''' </summary>
        Private startDateField As Date
        
        Private startDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nothing enforces that the end date falls after the start date. Any ordering rule belongs
        ''' to the caller.
        ''' </summary>
        Private endDateField As Date
        
        Private endDateFieldSpecified As Boolean
        
        Private createdDateField As Date
        
        Private createdDateFieldSpecified As Boolean
        
        Private createdByField As String
        
        Private lastModifiedDateField As Date
        
        Private lastModifiedDateFieldSpecified As Boolean
        
        Private lastModifiedByField As String
        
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
        Public Property AppointmentTitle() As String
            Get
                Return Me.appointmentTitleField
            End Get
            Set
                Me.appointmentTitleField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AppointmentDescription() As String
            Get
                Return Me.appointmentDescriptionField
            End Get
            Set
                Me.appointmentDescriptionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AppointmentStatus() As String
            Get
                Return Me.appointmentStatusField
            End Get
            Set
                Me.appointmentStatusField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AppointmentType() As String
            Get
                Return Me.appointmentTypeField
            End Get
            Set
                Me.appointmentTypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AppointmentLocation() As String
            Get
                Return Me.appointmentLocationField
            End Get
            Set
                Me.appointmentLocationField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as an XML dateTime only when StartDateSpecified is True. Assigning a value does
        ''' not set that flag.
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
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML. It is True after reading an appointment that
        ''' has a StartDate attribute.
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
        ''' Same rule as StartDate. An open-ended appointment can keep EndDateSpecified False so
        ''' that no end time is sent.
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
        ''' Hidden from XML. It controls whether EndDate is emitted.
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
        ''' Creation time, emitted only with CreatedDateSpecified = True. Without it, the value
        ''' reads as Date.MinValue.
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
        ''' Hidden from XML. Deserialization sets it when CreatedDate is present in the input.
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
        ''' Last change time, subject to the same Specified rule as the other dates on this class.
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
        
        ''' <summary>
        ''' XmlIgnore keeps it off the wire. LastModifiedDate is written only while this is True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LastModifiedDateSpecified() As Boolean
            Get
                Return Me.lastModifiedDateFieldSpecified
            End Get
            Set
                Me.lastModifiedDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The last editor is plain text and is not checked against CreatedBy or any other field.
        ''' </summary>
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
    
End Namespace
