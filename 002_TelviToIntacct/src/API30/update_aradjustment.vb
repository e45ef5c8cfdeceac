' Holds the values of an update_aradjustment request, identified by the key attribute. Its two
' flag attributes, set_nulls and externalkey, stay out of the XML while they hold false. The child
' elements mirror create_aradjustment without dateposted, batchkey, externalid, basecurr and nogl,
' and every one is optional. Line entries are the notable difference: updatearadjustmentitems is
' an Object array that may mix lineitem and updatelineitem objects, each written under an element
' named for its type.
Imports System.Xml.Serialization

Namespace API30
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Class update_aradjustment

        Private customeridField As customerid

        Private datecreatedField As datecreated

        Private adjustmentnoField As adjustmentno

        Private invoicenoField As invoiceno

        Private descriptionField As description

        Private currencyField As currency

        ''' <summary>
        ''' Typed as Object so that both this array and updatearadjustmentitems can hold more than
        ''' one element type. The allowed types are those listed on their properties.
        ''' </summary>
        Private itemsField() As Object

        Private updatearadjustmentitemsField() As Object

        ''' <summary>
        ''' key, set_nulls and externalkey are all attributes, so they appear on the
        ''' update_aradjustment element itself rather than among its children.
        ''' </summary>
        Private keyField As String

        Private set_nullsField As update_aradjustmentSet_nulls

        Private externalkeyField As update_aradjustmentExternalkey

        ''' <summary>
        ''' The two assignments keep the fields equal to their DefaultValue, so a new request writes
        ''' neither flag attribute.
        ''' </summary>
        Public Sub New()
            Me.set_nullsField = update_aradjustmentSet_nulls.[false]
            Me.externalkeyField = update_aradjustmentExternalkey.[false]
        End Sub

        Public Property customerid() As customerid
            Get
                Return Me.customeridField
            End Get
            Set(ByVal value As customerid)
                Me.customeridField = value
            End Set
        End Property

        Public Property datecreated() As datecreated
            Get
                Return Me.datecreatedField
            End Get
            Set(ByVal value As datecreated)
                Me.datecreatedField = value
            End Set
        End Property

        Public Property adjustmentno() As adjustmentno
            Get
                Return Me.adjustmentnoField
            End Get
            Set(ByVal value As adjustmentno)
                Me.adjustmentnoField = value
            End Set
        End Property

        Public Property invoiceno() As invoiceno
            Get
                Return Me.invoicenoField
            End Get
            Set(ByVal value As invoiceno)
                Me.invoicenoField = value
            End Set
        End Property

        Public Property description() As description
            Get
                Return Me.descriptionField
            End Get
            Set(ByVal value As description)
                Me.descriptionField = value
            End Set
        End Property

        Public Property currency() As currency
            Get
                Return Me.currencyField
            End Get
            Set(ByVal value As currency)
                Me.currencyField = value
            End Set
        End Property

        ''' <summary>
        ''' Each entry becomes an exchrate, exchratedate or exchratetype element according to its
        ''' runtime type. Entries are written in array order, between currency and
        ''' updatearadjustmentitems, and any other type makes serialization throw.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("exchrate", GetType(exchrate)), _
         System.Xml.Serialization.XmlElementAttribute("exchratedate", GetType(exchratedate)), _
         System.Xml.Serialization.XmlElementAttribute("exchratetype", GetType(exchratetype))> _
        Public Property Items() As Object()
            Get
                Return Me.itemsField
            End Get
            Set(ByVal value As Object())
                Me.itemsField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as one updatearadjustmentitems wrapper. An entry of type lineitem becomes a
        ''' lineitem child and one of type updatelineitem becomes an updatelineitem child. An array
        ''' of lineitem, updatelineitem, lineitem therefore writes three children in that order. Any
        ''' other type makes serialization throw, and Nothing omits the wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("lineitem", GetType(lineitem), IsNullable:=False), _
         System.Xml.Serialization.XmlArrayItemAttribute("updatelineitem", GetType(updatelineitem), IsNullable:=False)> _
        Public Property updatearadjustmentitems() As Object()
            Get
                Return Me.updatearadjustmentitemsField
            End Get
            Set(ByVal value As Object())
                Me.updatearadjustmentitemsField = value
            End Set
        End Property

        ''' <summary>
        ''' A plain String attribute naming the adjustment to update. Nothing omits it.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set(ByVal value As String)
                Me.keyField = value
            End Set
        End Property

        ''' <summary>
        ''' Written only when it differs from false, the DefaultValue shared with the constructor.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(), _
         System.ComponentModel.DefaultValueAttribute(update_aradjustmentSet_nulls.[false])> _
        Public Property set_nulls() As update_aradjustmentSet_nulls
            Get
                Return Me.set_nullsField
            End Get
            Set(ByVal value As update_aradjustmentSet_nulls)
                Me.set_nullsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(), _
         System.ComponentModel.DefaultValueAttribute(update_aradjustmentExternalkey.[false])> _
        Public Property externalkey() As update_aradjustmentExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set(ByVal value As update_aradjustmentExternalkey)
                Me.externalkeyField = value
            End Set
        End Property
    End Class
End Namespace
