' Describes one cost line as XML attributes for XmlSerializer in the 2006-11 schema namespace: a
' name, a unit count, a base cost, up to five tax amounts each with a type label, and a gratuity
' with its own type. The numeric members (an Integer unit count and Decimal amounts) each have a
' Specified companion that the serializer checks when writing and sets when reading. The type
' labels are strings, written whenever they are non-null. No member is computed from or checked
' against another, so any total has to be worked out by the caller.
Imports BelreNo.ws_CVENT
Namespace ws_CVENT
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
Partial Public Class CostDetail
    
    Private costDetailIdField As String
        
    Private costNameField As String
        
    ''' <summary>
    ''' Units is an Integer, so it has the Int32 range, and an attribute value outside that range
    ''' makes deserialization fail.
    ''' </summary>
    Private unitsField As Integer
        
    Private unitsFieldSpecified As Boolean
    
    Private costField As Decimal

    Private costFieldSpecified As Boolean

    ''' <summary>
    ''' This is tax slot one. The five slots, Tax and Tax2 to Tax5, all share the same layout: an
    ''' amount, a Specified flag and a type label.
    ''' </summary>
    Private taxField As Decimal

    Private taxFieldSpecified As Boolean

    ''' <summary>
    ''' A type label is a separate string with no Specified flag. It can be written while its amount
    ''' is left out, and the other way round.
    ''' </summary>
    Private taxTypeField As String
        
    Private tax2Field As Decimal

    Private tax2FieldSpecified As Boolean

    Private tax2TypeField As String
        
    Private tax3Field As Decimal

    Private tax3FieldSpecified As Boolean

    Private tax3TypeField As String
        
    Private tax4Field As Decimal

    Private tax4FieldSpecified As Boolean

    Private tax4TypeField As String
        
    Private tax5Field As Decimal

    Private tax5FieldSpecified As Boolean

    Private tax5TypeField As String
        
    Private gratuityField As Decimal

    Private gratuityFieldSpecified As Boolean

    Private gratuityTypeField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property CostDetailId() As String
            Get
                Return Me.costDetailIdField
            End Get
            Set
                Me.costDetailIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property CostName() As String
            Get
                Return Me.costNameField
            End Get
            Set
                Me.costNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' If UnitsSpecified is False, Units is left out of the output, so a count of 0 only
        ''' reaches the XML when that flag is set True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Units() As Integer
            Get
                Return Me.unitsField
            End Get
            Set
                Me.unitsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property UnitsSpecified() As Boolean
            Get
                Return Me.unitsFieldSpecified
            End Get
            Set
                Me.unitsFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Cost is a Decimal, so a figure such as 19.99 round-trips exactly rather than as a binary
        ''' fraction.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Cost() As Decimal
            Get
                Return Me.costField
            End Get
            Set
                Me.costField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set this together with Cost. Assigning Cost alone leaves the attribute out of the
        ''' output.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property CostSpecified() As Boolean
            Get
                Return Me.costFieldSpecified
            End Get
            Set
                Me.costFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each tax slot stands alone. For example, Tax=8.25 with TaxSpecified True and
        ''' Tax2Specified False yields a Tax attribute and no Tax2 attribute, whatever Tax2 holds.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Tax() As Decimal
            Get
                Return Me.taxField
            End Get
            Set
                Me.taxField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property TaxSpecified() As Boolean
            Get
                Return Me.taxFieldSpecified
            End Get
            Set
                Me.taxFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written whenever non-null, whether or not TaxSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property TaxType() As String
            Get
                Return Me.taxTypeField
            End Get
            Set
                Me.taxTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Second tax slot, controlled by Tax2Specified in the same way as the first.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Tax2() As Decimal
            Get
                Return Me.tax2Field
            End Get
            Set
                Me.tax2Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property Tax2Specified() As Boolean
            Get
                Return Me.tax2FieldSpecified
            End Get
            Set
                Me.tax2FieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Tax2Type() As String
            Get
                Return Me.tax2TypeField
            End Get
            Set
                Me.tax2TypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Third slot. Reading XML that lacks Tax3 leaves 0 here and Tax3Specified False, and that
        ''' flag is how a caller tells a missing value from a zero.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Tax3() As Decimal
            Get
                Return Me.tax3Field
            End Get
            Set
                Me.tax3Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property Tax3Specified() As Boolean
            Get
                Return Me.tax3FieldSpecified
            End Get
            Set
                Me.tax3FieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Tax3Type() As String
            Get
                Return Me.tax3TypeField
            End Get
            Set
                Me.tax3TypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Fourth slot, controlled by Tax4Specified in the same way.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Tax4() As Decimal
            Get
                Return Me.tax4Field
            End Get
            Set
                Me.tax4Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property Tax4Specified() As Boolean
            Get
                Return Me.tax4FieldSpecified
            End Get
            Set
                Me.tax4FieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Tax4Type() As String
            Get
                Return Me.tax4TypeField
            End Get
            Set
                Me.tax4TypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Fifth and last slot. There is no sixth member, so an extra attribute such as Tax6 in the
        ''' input is ignored by XmlSerializer.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Tax5() As Decimal
            Get
                Return Me.tax5Field
            End Get
            Set
                Me.tax5Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property Tax5Specified() As Boolean
            Get
                Return Me.tax5FieldSpecified
            End Get
            Set
                Me.tax5FieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Tax5Type() As String
            Get
                Return Me.tax5TypeField
            End Get
            Set
                Me.tax5TypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gratuity is kept apart from the tax slots and is controlled by GratuitySpecified. Adding
        ''' it to Cost or the taxes is left to the caller.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property Gratuity() As Decimal
            Get
                Return Me.gratuityField
            End Get
            Set
                Me.gratuityField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property GratuitySpecified() As Boolean
            Get
                Return Me.gratuityFieldSpecified
            End Get
            Set
                Me.gratuityFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written whenever non-null, independent of GratuitySpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property GratuityType() As String
            Get
                Return Me.gratuityTypeField
            End Get
            Set
                Me.gratuityTypeField = value
            End Set
        End Property
        
End Class
End Namespace
