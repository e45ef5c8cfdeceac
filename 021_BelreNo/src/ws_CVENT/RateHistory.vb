' Holds one venue rate record as a plain object that XmlSerializer maps to and from XML in the
' service's schema namespace. RateHistory stores what it is given and computes nothing. String
' members become attributes that are dropped while Nothing. Every Date, Double and Boolean member
' is paired with an XmlIgnore'd Specified flag; that flag alone decides whether the attribute is
' written, and it is set to True when the attribute is read.
Namespace ws_CVENT

''' <summary>
''' Binary serialization copies the private fields, while XmlSerializer goes through the public
''' properties. Renaming a private field changes binary-serialized data but not the XML, and
''' renaming a property changes the XML.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
Public Class RateHistory
    Inherits CvObject
    
    ''' <summary>
    ''' ID, VenueID, VenueCode and VenueName are independent strings. Nothing here keeps VenueCode
    ''' or VenueName consistent with VenueID.
    ''' </summary>
    Private idField As String
    
    Private venueIDField As String
    
    Private venueCodeField As String
    
    Private venueNameField As String
    
    Private rateNameField As String
    
    ''' <summary>
    ''' RateStartDate and RateEndDate are optional separately, and an unset date holds
    ''' Date.MinValue. Test RateStartDateSpecified or RateEndDateSpecified before using a date; no
    ''' check ties the end to the start.
    ''' </summary>
    Private rateStartDateField As Date
    
    Private rateStartDateFieldSpecified As Boolean
    
    Private rateEndDateField As Date
    
    Private rateEndDateFieldSpecified As Boolean
    
    ''' <summary>
    ''' MinimumRate and MaximumRate are separate optional Doubles, not a validated range. With only
    ''' MinimumRateSpecified True, a record with minimum 150 writes MinimumRate="150" and no
    ''' MaximumRate attribute.
    ''' </summary>
    Private minimumRateField As Double
    
    Private minimumRateFieldSpecified As Boolean
    
    Private maximumRateField As Double
    
    Private maximumRateFieldSpecified As Boolean
    
    Private roomTypeField As String
    
    ''' <summary>
    ''' RoomNightCount is integer-typed text, so a count of 40 is held as "40" and must be parsed
    ''' before arithmetic.
    ''' </summary>
    Private roomNightCountField As String
    
    Private commentField As String
    
    ''' <summary>
    ''' Currency is a separate string; the rate Doubles carry no currency of their own.
    ''' </summary>
    Private currencyField As String
    
    ''' <summary>
    ''' ContractedRate needs its flag because False is a meaningful value. With
    ''' ContractedRateSpecified True, a False is written as ContractedRate="false"; with it False,
    ''' nothing is written.
    ''' </summary>
    Private contractedRateField As Boolean
    
    Private contractedRateFieldSpecified As Boolean
    
    Private contractDateField As Date
    
    Private contractDateFieldSpecified As Boolean
    
    ''' <summary>
    ''' CreatedDate and LastModifiedDate sit next to CreatedBy and LastModifiedBy, but nothing ties
    ''' them together; each of the four can be set or absent on its own.
    ''' </summary>
    Private createdDateField As Date
    
    Private createdDateFieldSpecified As Boolean
    
    Private createdByField As String
    
    Private lastModifiedDateField As Date
    
    Private lastModifiedDateFieldSpecified As Boolean
    
    Private lastModifiedByField As String
    
    ''' <summary>
    ''' Attribute names come from the property names, so renaming ID or any other property here
    ''' changes the XML this type reads and writes.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ID() As String
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property VenueID() As String
        Get
            Return Me.venueIDField
        End Get
        Set
            Me.venueIDField = value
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
    Public Property VenueName() As String
        Get
            Return Me.venueNameField
        End Get
        Set
            Me.venueNameField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property RateName() As String
        Get
            Return Me.rateNameField
        End Get
        Set
            Me.rateNameField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Setting a Date or Double through its property leaves the matching Specified flag untouched.
    ''' Code filling a record must set both, or the value is dropped from the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property RateStartDate() As Date
        Get
            Return Me.rateStartDateField
        End Get
        Set
            Me.rateStartDateField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property RateStartDateSpecified() As Boolean
        Get
            Return Me.rateStartDateFieldSpecified
        End Get
        Set
            Me.rateStartDateFieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property RateEndDate() As Date
        Get
            Return Me.rateEndDateField
        End Get
        Set
            Me.rateEndDateField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property RateEndDateSpecified() As Boolean
        Get
            Return Me.rateEndDateFieldSpecified
        End Get
        Set
            Me.rateEndDateFieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MinimumRate() As Double
        Get
            Return Me.minimumRateField
        End Get
        Set
            Me.minimumRateField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property MinimumRateSpecified() As Boolean
        Get
            Return Me.minimumRateFieldSpecified
        End Get
        Set
            Me.minimumRateFieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MaximumRate() As Double
        Get
            Return Me.maximumRateField
        End Get
        Set
            Me.maximumRateField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property MaximumRateSpecified() As Boolean
        Get
            Return Me.maximumRateFieldSpecified
        End Get
        Set
            Me.maximumRateFieldSpecified = value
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
    
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
    Public Property RoomNightCount() As String
        Get
            Return Me.roomNightCountField
        End Get
        Set
            Me.roomNightCountField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Comment() As String
        Get
            Return Me.commentField
        End Get
        Set
            Me.commentField = value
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
    Public Property ContractedRate() As Boolean
        Get
            Return Me.contractedRateField
        End Get
        Set
            Me.contractedRateField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ContractedRateSpecified() As Boolean
        Get
            Return Me.contractedRateFieldSpecified
        End Get
        Set
            Me.contractedRateFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' ContractDate is optional on its own, independent of ContractedRate. A record can be marked
    ''' contracted with no date, or carry a date while ContractedRateSpecified is False.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ContractDate() As Date
        Get
            Return Me.contractDateField
        End Get
        Set
            Me.contractDateField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ContractDateSpecified() As Boolean
        Get
            Return Me.contractDateFieldSpecified
        End Get
        Set
            Me.contractDateFieldSpecified = value
        End Set
    End Property
    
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
End Class

End Namespace
