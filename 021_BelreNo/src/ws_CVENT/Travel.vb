' Gathers one contact's travel record for an event, as a subclass of CvObject that XmlSerializer
' reads and writes in the 2006-11 schema namespace. It holds hotel, car and air requests, air
' actuals, contact details and event details. The four collections are arrays serialized as
' repeated child elements named after their types, and each HotelRequest carries its own nested
' survey details. The contact and event fields are attributes. Only the event start date has a
' Specified flag, and every other scalar is a string written when non-null.
Namespace ws_CVENT
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
Partial Public Class Travel
    Inherits CvObject
    
    ''' <summary>
    ''' Each array is Nothing until it is assigned or filled by deserialization. A Travel read from
    ''' XML with no HotelRequest elements keeps Nothing here, so callers must check before
    ''' iterating.
    ''' </summary>
    Private hotelRequestField() As HotelRequest
        
    Private carRequestField() As CarRequest
        
    Private airRequestField() As AirRequest
        
    Private airActualField() As AirActual
        
    ''' <summary>
    ''' ContactId and SourceId are independent identifiers stored as text.
    ''' </summary>
    Private contactIdField As String
        
    Private sourceIdField As String
        
    Private firstNameField As String
        
    Private lastNameField As String
        
    Private companyField As String
        
    Private titleField As String
        
    Private emailAddressField As String
        
    ''' <summary>
    ''' CCEmailAddress is a second address attribute and, like EmailAddress, is not checked here.
    ''' </summary>
    Private cCEmailAddressField As String
        
    Private workPhoneField As String
        
    ''' <summary>
    ''' EventId, EventCode and EventTitle are three separate attributes and can be filled
    ''' independently.
    ''' </summary>
    Private eventIdField As String
        
    Private eventCodeField As String
        
    Private eventTitleField As String
        
    ''' <summary>
    ''' EventStartDate is the only value-type scalar, which is why it is the only member with a
    ''' Specified companion.
    ''' </summary>
    Private eventStartDateField As Date

    Private eventStartDateFieldSpecified As Boolean

    Private statusField As String
        
    Private registrationTypeField As String
        
        ''' <summary>
        ''' With XmlElement and no wrapper, two hotel requests serialize as two sibling HotelRequest
        ''' elements directly inside the Travel element, in array order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("HotelRequest")>  _
        Public Property HotelRequest() As HotelRequest()
            Get
                Return Me.hotelRequestField
            End Get
            Set
                Me.hotelRequestField = value
            End Set
        End Property
        
        ''' <summary>
        ''' CarRequest entries use the same unwrapped, repeated-element layout as HotelRequest.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("CarRequest")>  _
        Public Property CarRequest() As CarRequest()
            Get
                Return Me.carRequestField
            End Get
            Set
                Me.carRequestField = value
            End Set
        End Property
        
        ''' <summary>
        ''' AirRequest and AirActual are separate arrays, and nothing here pairs an actual with any
        ''' request.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("AirRequest")>  _
        Public Property AirRequest() As AirRequest()
            Get
                Return Me.airRequestField
            End Get
            Set
                Me.airRequestField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("AirActual")>  _
        Public Property AirActual() As AirActual()
            Get
                Return Me.airActualField
            End Get
            Set
                Me.airActualField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The contact fields are plain strings, none is required, and a Nothing value simply
        ''' leaves the attribute out.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ContactId() As String
            Get
                Return Me.contactIdField
            End Get
            Set
                Me.contactIdField = value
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
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property FirstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Company() As String
            Get
                Return Me.companyField
            End Get
            Set
                Me.companyField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EmailAddress() As String
            Get
                Return Me.emailAddressField
            End Get
            Set
                Me.emailAddressField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CCEmailAddress() As String
            Get
                Return Me.cCEmailAddressField
            End Get
            Set
                Me.cCEmailAddressField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property WorkPhone() As String
            Get
                Return Me.workPhoneField
            End Get
            Set
                Me.workPhoneField = value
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
        ''' Written as xs:dateTime only when EventStartDateSpecified is True. When read from XML
        ''' that lacks it, the value stays Date.MinValue and the flag stays False.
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
        
        ''' <summary>
        ''' Assigning EventStartDate alone leaves this False, so the date is dropped on output until
        ''' the flag is also set.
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
        ''' Status is free text at the traveller level and is not computed from the statuses of the
        ''' nested requests.
        ''' </summary>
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
        ''' RegistrationType is text, written whenever non-null.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RegistrationType() As String
            Get
                Return Me.registrationTypeField
            End Get
            Set
                Me.registrationTypeField = value
            End Set
        End Property
        
End Class
End Namespace
