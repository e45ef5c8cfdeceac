' Holds one receivables adjustment as a property bag that XmlSerializer maps to and from an
' aradjustment element. Every accessor only reads or writes its backing field, so amounts, state
' and the modified stamp pass through as raw text. Dates and line items are nested datecreated,
' dateposted, datepaid and lineitem objects. Unlike apadjustment, it has no custom fields array,
' and it points to an invoice rather than a bill. An aradjustmentbatch carries these as repeated
' children.
Imports System.Xml.Serialization

Namespace API21
''' <summary>
''' AnonymousType and XmlRoot let this class serve as a document root without a named schema type.
''' IsNullable false stops the root from being written as nil. With no Order attributes, elements
''' follow the declaration order below.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class aradjustment
    
    ''' <summary>
    ''' A Nothing key is left out of the XML entirely, whereas an empty string writes an empty
    ''' element.
    ''' </summary>
    Private keyField As String
    
    Private customeridField As String
    
    ''' <summary>
    ''' A date member that is Nothing drops its whole element.
    ''' </summary>
    Private datecreatedField As datecreated
    
    Private datepostedField As dateposted
    
    Private datepaidField As datepaid
    
    Private batchkeyField As String
    
    Private adjustmentnoField As String
    
    ''' <summary>
    ''' invoiceno is just text; nothing in this class checks that such an invoice exists.
    ''' </summary>
    Private invoicenoField As String
    
    Private descriptionField As String
    
    ''' <summary>
    ''' Totals are strings, so 80.00 stays 80.00 on output, and any sum or comparison needs parsing
    ''' first. No check ties totalpaid plus totaldue to totalamount.
    ''' </summary>
    Private totalamountField As String
    
    Private totalpaidField As String
    
    Private totaldueField As String
    
    Private totalselectedField As String
    
    Private whenmodifiedField As String
    
    Private stateField As String
    
    Private basecurrField As String
    
    Private currencyField As String
    
    ''' <summary>
    ''' The trx_ totals are kept separately from the untagged totals and from currency and basecurr,
    ''' and nothing here keeps them consistent.
    ''' </summary>
    Private trx_totalamountField As String
    
    Private trx_totalpaidField As String
    
    Private trx_totaldueField As String
    
    Private trx_totalselectedField As String
    
    ''' <summary>
    ''' The getter returns this same array instance, so changes made through it affect this object.
    ''' </summary>
    Private aradjustmentitemsField() As lineitem
    
    Public Property key() As String
        Get
            Return Me.keyField
        End Get
        Set
            Me.keyField = value
        End Set
    End Property
    
    Public Property customerid() As String
        Get
            Return Me.customeridField
        End Get
        Set
            Me.customeridField = value
        End Set
    End Property
    
    Public Property datecreated() As datecreated
        Get
            Return Me.datecreatedField
        End Get
        Set
            Me.datecreatedField = value
        End Set
    End Property
    
    Public Property dateposted() As dateposted
        Get
            Return Me.datepostedField
        End Get
        Set
            Me.datepostedField = value
        End Set
    End Property
    
    Public Property datepaid() As datepaid
        Get
            Return Me.datepaidField
        End Get
        Set
            Me.datepaidField = value
        End Set
    End Property
    
    Public Property batchkey() As String
        Get
            Return Me.batchkeyField
        End Get
        Set
            Me.batchkeyField = value
        End Set
    End Property
    
    Public Property adjustmentno() As String
        Get
            Return Me.adjustmentnoField
        End Get
        Set
            Me.adjustmentnoField = value
        End Set
    End Property
    
    Public Property invoiceno() As String
        Get
            Return Me.invoicenoField
        End Get
        Set
            Me.invoicenoField = value
        End Set
    End Property
    
    Public Property description() As String
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property
    
    Public Property totalamount() As String
        Get
            Return Me.totalamountField
        End Get
        Set
            Me.totalamountField = value
        End Set
    End Property
    
    Public Property totalpaid() As String
        Get
            Return Me.totalpaidField
        End Get
        Set
            Me.totalpaidField = value
        End Set
    End Property
    
    Public Property totaldue() As String
        Get
            Return Me.totaldueField
        End Get
        Set
            Me.totaldueField = value
        End Set
    End Property
    
    Public Property totalselected() As String
        Get
            Return Me.totalselectedField
        End Get
        Set
            Me.totalselectedField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The modified stamp is stored unparsed, so any format passes through.
    ''' </summary>
    Public Property whenmodified() As String
        Get
            Return Me.whenmodifiedField
        End Get
        Set
            Me.whenmodifiedField = value
        End Set
    End Property
    
    Public Property state() As String
        Get
            Return Me.stateField
        End Get
        Set
            Me.stateField = value
        End Set
    End Property
    
    Public Property basecurr() As String
        Get
            Return Me.basecurrField
        End Get
        Set
            Me.basecurrField = value
        End Set
    End Property
    
    Public Property currency() As String
        Get
            Return Me.currencyField
        End Get
        Set
            Me.currencyField = value
        End Set
    End Property
    
    Public Property trx_totalamount() As String
        Get
            Return Me.trx_totalamountField
        End Get
        Set
            Me.trx_totalamountField = value
        End Set
    End Property
    
    Public Property trx_totalpaid() As String
        Get
            Return Me.trx_totalpaidField
        End Get
        Set
            Me.trx_totalpaidField = value
        End Set
    End Property
    
    Public Property trx_totaldue() As String
        Get
            Return Me.trx_totaldueField
        End Get
        Set
            Me.trx_totaldueField = value
        End Set
    End Property
    
    Public Property trx_totalselected() As String
        Get
            Return Me.trx_totalselectedField
        End Get
        Set
            Me.trx_totalselectedField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written as an aradjustmentitems wrapper with one lineitem child per entry. Nothing entries
    ''' are skipped because IsNullable is false, and a Nothing array omits the wrapper. On reading,
    ''' a present but empty wrapper gives a zero-length array, and a missing one leaves Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("lineitem", IsNullable:=false)>  _
    Public Property aradjustmentitems() As lineitem()
        Get
            Return Me.aradjustmentitemsField
        End Get
        Set
            Me.aradjustmentitemsField = value
        End Set
    End Property
End Class
End Namespace
