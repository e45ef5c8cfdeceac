' Carries the values for creating one aradjustment record, which XmlSerializer turns into XML. It
' can be written on its own as a create_aradjustment root element, or as one of the repeated
' entries inside create_aradjustmentbatch. Single values sit in single-purpose wrapper types, and
' every reference property that is Nothing is left out. Items holds any mix of exchange-rate
' elements chosen by runtime type, and aradjustmentitems becomes a wrapper element containing
' lineitem children. No property checks its value, so nothing here makes sure that required values
' are set.
Imports System.Xml.Serialization

Namespace API30
    ''' <summary>
    ''' With an empty root namespace the class can be the document root by itself. The same type is
    ''' also the repeated child of create_aradjustmentbatch.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Class create_aradjustment

        ''' <summary>
        ''' Child elements come out in property declaration order, so customerid is written first
        ''' and aradjustmentitems last whenever both are set.
        ''' </summary>
        Private customeridField As customerid

        Private datecreatedField As datecreated

        Private datepostedField As dateposted

        Private batchkeyField As batchkey

        Private adjustmentnoField As adjustmentno

        Private invoicenoField As invoiceno

        Private descriptionField As description

        Private externalidField As externalid

        Private basecurrField As basecurr

        Private currencyField As currency

        Private itemsField() As Object

        Private noglField As nogl

        Private aradjustmentitemsField() As lineitem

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

        Public Property batchkey() As batchkey
            Get
                Return Me.batchkeyField
            End Get
            Set(ByVal value As batchkey)
                Me.batchkeyField = value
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

        Public Property externalid() As externalid
            Get
                Return Me.externalidField
            End Get
            Set(ByVal value As externalid)
                Me.externalidField = value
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
        ''' Items holds exchrate, exchratedate and exchratetype objects in any order and count. Each
        ''' is written as the element mapped to its runtime type, so an array of one exchratedate
        ''' and one exchrate writes an exchratedate element and then an exchrate element, between
        ''' currency and nogl. An object of any other type makes serialization throw
        ''' InvalidOperationException, and Nothing writes no exchange-rate element.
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
        ''' The array is wrapped in an aradjustmentitems element with one lineitem child per entry,
        ''' in array order. A Nothing array drops the wrapper entirely, while an empty array writes
        ''' an empty aradjustmentitems element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("lineitem", IsNullable:=False)> _
        Public Property aradjustmentitems() As lineitem()
            Get
                Return Me.aradjustmentitemsField
            End Get
            Set(ByVal value As lineitem())
                Me.aradjustmentitemsField = value
            End Set
        End Property
    End Class
End Namespace
