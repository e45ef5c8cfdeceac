' Describes where one entity is seated, as a subclass of CvObject that XmlSerializer maps to
' attributes in the 2006-11 schema namespace. It covers the table, the seating arrangement, the
' event, the seat, and the occupant's name and company. Every member is a String, so there are no
' Specified flags. Each attribute is written exactly when its value is non-null and is read back
' as raw text without parsing.
Imports BelreNo.ws_CVENT
Namespace ws_CVENT
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
Partial Public Class TableAssignment
    Inherits CvObject
    
    ''' <summary>
    ''' The table, the seating arrangement and the event each come as an id plus a readable name or
    ''' code. The class stores both and never looks one up from the other.
    ''' </summary>
    Private tableIdField As String
        
    Private tableNameField As String
        
    Private seatingIdField As String
        
    Private seatingCodeField As String
        
    Private seatingNameField As String
        
    Private eventIdField As String
        
    Private eventTitleField As String
        
    ''' <summary>
    ''' EntityId and EntityType together identify the seated entity. EntityType is free text with no
    ''' check here.
    ''' </summary>
    Private entityIdField As String
        
    Private entityTypeField As String
        
    Private seatNameField As String
        
    Private firstNameField As String
        
    Private lastNameField As String
        
    Private companyField As String
        
    ''' <summary>
    ''' Held as a String, so the value passes through as text with no date parsing. A caller that
    ''' needs a Date must convert it and handle badly formatted values itself.
    ''' </summary>
    Private lastModifiedDateField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property TableId() As String
            Get
                Return Me.tableIdField
            End Get
            Set
                Me.tableIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property TableName() As String
            Get
                Return Me.tableNameField
            End Get
            Set
                Me.tableNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' SeatingId, SeatingCode and SeatingName are three separate attributes, and this class
        ''' requires none of them.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property SeatingId() As String
            Get
                Return Me.seatingIdField
            End Get
            Set
                Me.seatingIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property SeatingCode() As String
            Get
                Return Me.seatingCodeField
            End Get
            Set
                Me.seatingCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property SeatingName() As String
            Get
                Return Me.seatingNameField
            End Get
            Set
                Me.seatingNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' EventId and EventTitle are held separately, so either can be present without the other.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property EventId() As String
            Get
                Return Me.eventIdField
            End Get
            Set
                Me.eventIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property EventTitle() As String
            Get
                Return Me.eventTitleField
            End Get
            Set
                Me.eventTitleField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property EntityId() As String
            Get
                Return Me.entityIdField
            End Get
            Set
                Me.entityIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property EntityType() As String
            Get
                Return Me.entityTypeField
            End Get
            Set
                Me.entityTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written whenever non-null, independent of TableId or TableName.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property SeatName() As String
            Get
                Return Me.seatNameField
            End Get
            Set
                Me.seatNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' FirstName, LastName and Company describe the occupant as stored text, not as a reference
        ''' to a contact object.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property FirstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Company() As String
            Get
                Return Me.companyField
            End Get
            Set
                Me.companyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike the Date members in this namespace, this property has no Specified companion.
        ''' Assigning Nothing is the only way to leave it out of the output.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property LastModifiedDate() As String
            Get
                Return Me.lastModifiedDateField
            End Get
            Set
                Me.lastModifiedDateField = value
            End Set
        End Property
        
End Class
End Namespace
