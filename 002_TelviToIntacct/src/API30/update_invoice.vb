' Holds the values of an update_invoice request. A key attribute identifies the invoice, optional
' child elements carry the new values, and set_nulls and externalkey are flag attributes kept out
' of the XML while false. XmlSerializer writes each non-Nothing property in declaration order.
' Three properties need care: Items mixes exchange-rate types, customfields wraps customfield
' children, and updateinvoiceitems may mix lineitem and updatelineitem objects. Each of those
' entries is written under the element named for its runtime type.
Imports System.Xml.Serialization

Namespace API30
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Class update_invoice

        ''' <summary>
        ''' The child elements differ from create_invoice. This class has payto and returnto where
        ''' create_invoice has billto and shipto, and it has no dateposted, batchkey, externalid,
        ''' basecurr or nogl. A create_invoice therefore cannot be turned into an update by copying
        ''' every property.
        ''' </summary>
        Private customeridField As customerid

        Private datecreatedField As datecreated

        Private datedueField As datedue

        Private termnameField As termname

        Private invoicenoField As invoiceno

        Private ponumberField As ponumber

        Private descriptionField As description

        Private paytoField As payto

        Private returntoField As returnto

        Private currencyField As currency

        Private itemsField() As Object

        Private customfieldsField() As customfield

        ''' <summary>
        ''' An Object array so that lineitem and updatelineitem entries can share one list. Their
        ''' order in the array is their order in the XML.
        ''' </summary>
        Private updateinvoiceitemsField() As Object

        Private keyField As String

        Private set_nullsField As update_invoiceSet_nulls

        Private externalkeyField As update_invoiceExternalkey

        ''' <summary>
        ''' Both fields start at the member named in their DefaultValue, so a new instance writes
        ''' neither set_nulls nor externalkey.
        ''' </summary>
        Public Sub New()
            Me.set_nullsField = update_invoiceSet_nulls.[false]
            Me.externalkeyField = update_invoiceExternalkey.[false]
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

        Public Property datedue() As datedue
            Get
                Return Me.datedueField
            End Get
            Set(ByVal value As datedue)
                Me.datedueField = value
            End Set
        End Property

        Public Property termname() As termname
            Get
                Return Me.termnameField
            End Get
            Set(ByVal value As termname)
                Me.termnameField = value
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

        Public Property ponumber() As ponumber
            Get
                Return Me.ponumberField
            End Get
            Set(ByVal value As ponumber)
                Me.ponumberField = value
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

        Public Property payto() As payto
            Get
                Return Me.paytoField
            End Get
            Set(ByVal value As payto)
                Me.paytoField = value
            End Set
        End Property

        Public Property returnto() As returnto
            Get
                Return Me.returntoField
            End Get
            Set(ByVal value As returnto)
                Me.returntoField = value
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
        ''' Entries become exchrate, exchratedate or exchratetype elements by runtime type, in array
        ''' order, just after currency. For example, an array holding only an exchrate writes a
        ''' single exchrate element. Other types make serialization throw.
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
        ''' A customfields wrapper element with one customfield child per entry. Nothing omits it,
        ''' and an empty array writes an empty customfields element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)> _
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set(ByVal value As customfield())
                Me.customfieldsField = value
            End Set
        End Property

        ''' <summary>
        ''' An entry of type lineitem writes a lineitem child, and one of type updatelineitem writes
        ''' an updatelineitem child, inside the updateinvoiceitems wrapper. For example, an array of
        ''' an updatelineitem then a lineitem writes updatelineitem first, then lineitem. Entries of
        ''' other types make serialization throw, and Nothing drops the wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("lineitem", GetType(lineitem), IsNullable:=False), _
         System.Xml.Serialization.XmlArrayItemAttribute("updatelineitem", GetType(updatelineitem), IsNullable:=False)> _
        Public Property updateinvoiceitems() As Object()
            Get
                Return Me.updateinvoiceitemsField
            End Get
            Set(ByVal value As Object())
                Me.updateinvoiceitemsField = value
            End Set
        End Property

        ''' <summary>
        ''' A plain String naming the invoice to update, written as an attribute. Nothing leaves the
        ''' element without a key.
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
        ''' Written only when set to a member other than false, and the constructor starts it at
        ''' false.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(), _
         System.ComponentModel.DefaultValueAttribute(update_invoiceSet_nulls.[false])> _
        Public Property set_nulls() As update_invoiceSet_nulls
            Get
                Return Me.set_nullsField
            End Get
            Set(ByVal value As update_invoiceSet_nulls)
                Me.set_nullsField = value
            End Set
        End Property

        ''' <summary>
        ''' The same rule applies as for set_nulls: changing the constructor's starting value
        ''' without changing DefaultValue would make the attribute appear on every request.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(), _
         System.ComponentModel.DefaultValueAttribute(update_invoiceExternalkey.[false])> _
        Public Property externalkey() As update_invoiceExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set(ByVal value As update_invoiceExternalkey)
                Me.externalkeyField = value
            End Set
        End Property
    End Class
End Namespace
