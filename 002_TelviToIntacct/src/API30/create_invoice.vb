' Holds the values of a create_invoice request for XmlSerializer. The serializer writes each
' non-Nothing property as a child of a create_invoice root and skips the rest. Most values are
' single wrapper objects, but three properties need care. Items carries the exchange-rate elements
' as a loosely typed array whose element names follow each object's runtime type. customfields and
' invoiceitems are written as wrapper elements holding customfield and lineitem children. The
' class does no validation, so any required value left Nothing is simply missing from the XML.
Imports System.Xml.Serialization

Namespace API30

    ''' <summary>
    ''' Serialized as a root element named after the class, in no namespace, so the request can be
    ''' written by itself.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Class create_invoice

        ''' <summary>
        ''' Declaration order of the properties fixes the order of the child elements, with
        ''' customerid first and invoiceitems last, so moving a property moves its element.
        ''' </summary>
        Private customeridField As customerid

        Private datecreatedField As datecreated

        Private datepostedField As dateposted

        Private datedueField As datedue

        Private termnameField As termname

        Private batchkeyField As batchkey

        Private invoicenoField As invoiceno

        Private ponumberField As ponumber

        Private descriptionField As description

        Private externalidField As externalid

        ''' <summary>
        ''' billto and shipto are separate wrapper types even though they sit side by side, and each
        ''' is omitted on its own when Nothing.
        ''' </summary>
        Private billtoField As billto

        Private shiptoField As shipto

        Private basecurrField As basecurr

        Private currencyField As currency

        ''' <summary>
        ''' Typed as Object so one array can hold the three exchange-rate types listed on Items. A
        ''' wrong type is not caught when it is assigned, only when the serializer reaches it.
        ''' </summary>
        Private itemsField() As Object

        Private noglField As nogl

        Private customfieldsField() As customfield

        Private invoiceitemsField() As lineitem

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

        Public Property dateposted() As dateposted
            Get
                Return Me.datepostedField
            End Get
            Set(ByVal value As dateposted)
                Me.datepostedField = value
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

        Public Property batchkey() As batchkey
            Get
                Return Me.batchkeyField
            End Get
            Set(ByVal value As batchkey)
                Me.batchkeyField = value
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

        Public Property externalid() As externalid
            Get
                Return Me.externalidField
            End Get
            Set(ByVal value As externalid)
                Me.externalidField = value
            End Set
        End Property

        Public Property billto() As billto
            Get
                Return Me.billtoField
            End Get
            Set(ByVal value As billto)
                Me.billtoField = value
            End Set
        End Property

        Public Property shipto() As shipto
            Get
                Return Me.shiptoField
            End Get
            Set(ByVal value As shipto)
                Me.shiptoField = value
            End Set
        End Property

        Public Property basecurr() As basecurr
            Get
                Return Me.basecurrField
            End Get
            Set(ByVal value As basecurr)
                Me.basecurrField = value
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
        ''' Each entry is written as the element mapped to its runtime type: an exchrate object
        ''' becomes exchrate, an exchratedate object becomes exchratedate, and an exchratetype
        ''' object becomes exchratetype. For example, an array of an exchratedate and then an
        ''' exchratetype writes those two elements, in that order, between currency and nogl. Any
        ''' other type makes serialization throw InvalidOperationException.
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

        Public Property nogl() As nogl
            Get
                Return Me.noglField
            End Get
            Set(ByVal value As nogl)
                Me.noglField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as a customfields wrapper with one customfield child per entry. Nothing omits
        ''' the wrapper, and an empty array writes an empty customfields element.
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
        ''' Uses the same wrapping as customfields, but with lineitem children inside invoiceitems.
        ''' Entries go out in array order, so the first array entry is the first line item in the
        ''' XML.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("lineitem", IsNullable:=False)> _
        Public Property invoiceitems() As lineitem()
            Get
                Return Me.invoiceitemsField
            End Get
            Set(ByVal value As lineitem())
                Me.invoiceitemsField = value
            End Set
        End Property
    End Class
End Namespace
