' Carries one allocation category and subcategory pairing with a percentage, as a data class that
' XmlSerializer maps to and from XML attributes in the 2006-11 schema namespace. The four string
' properties become attributes whenever they are non-null. The Decimal percentage is controlled by
' a companion Specified flag, which the serializer reads when writing and sets when reading.
Imports BelreNo.ws_CVENT
Namespace ws_CVENT
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
Partial Public Class AllocationCategoryDetail
    
    Private allocationCategoryIDField As String
        
    Private allocationCategoryNameField As String
        
    Private allocationSubCategoryIDField As String
        
    Private allocationSubCategoryNameField As String
        
    Private allocationPercentageField As Decimal

    ''' <summary>
    ''' Backing flag for whether the percentage is present. A Decimal can't be Nothing, so this flag
    ''' is the only way to tell a missing attribute from an explicit 0.
    ''' </summary>
    Private allocationPercentageFieldSpecified As Boolean

        
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property AllocationCategoryID() As String
            Get
                Return Me.allocationCategoryIDField
            End Get
            Set
                Me.allocationCategoryIDField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property AllocationCategoryName() As String
            Get
                Return Me.allocationCategoryNameField
            End Get
            Set
                Me.allocationCategoryNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property AllocationSubCategoryID() As String
            Get
                Return Me.allocationSubCategoryIDField
            End Get
            Set
                Me.allocationSubCategoryIDField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property AllocationSubCategoryName() As String
            Get
                Return Me.allocationSubCategoryNameField
            End Get
            Set
                Me.allocationSubCategoryNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only when AllocationPercentageSpecified is True. For example, 12.5 with the flag
        ''' left False produces no attribute at all. Reading XML that lacks the attribute leaves 0
        ''' here.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property AllocationPercentage() As Decimal
            Get
                Return Me.allocationPercentageField
            End Get
            Set
                Me.allocationPercentageField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer pairs it with
        ''' AllocationPercentage through the name-plus-Specified convention, so renaming either
        ''' property breaks the link.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property AllocationPercentageSpecified() As Boolean
            Get
                Return Me.allocationPercentageFieldSpecified
            End Get
            Set
                Me.allocationPercentageFieldSpecified = value
            End Set
        End Property
        
End Class
End Namespace
