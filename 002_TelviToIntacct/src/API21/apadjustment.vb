' Holds one payables adjustment as a property bag that XmlSerializer maps to and from an
' apadjustment element. Each property only stores or returns its backing field, so nothing here
' validates, defaults or converts a value. Amounts, state and the modified stamp stay as raw text
' exactly as they were read or set. Dates, custom fields and line items live in the nested
' datecreated, dateposted, datepaid, customfield and lineitem types, which are written as child
' elements. An apadjustmentbatch carries these as repeated children; batchkey is a separate string
' that the caller sets.
Imports System.Xml.Serialization

Namespace API21
''' <summary>
''' AnonymousType keeps this class out of the schema's named types, and XmlRoot lets it be the root
''' of a document. Because IsNullable is false, the root is not written as an xsi:nil element. No
''' Order attribute is set, so child elements follow the member order XmlSerializer reflects, which
''' is the declaration order below.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class apadjustment
    
    ''' <summary>
    ''' A Nothing string makes XmlSerializer omit the key element, while an empty string still
    ''' writes an empty key element; callers that test for presence must treat these two cases
    ''' differently.
    ''' </summary>
    Private keyField As String
    
    Private vendoridField As String
    
    ''' <summary>
    ''' The date members hold nested objects rather than strings, and a Nothing date drops its whole
    ''' element from the output.
    ''' </summary>
    Private datecreatedField As datecreated
    
    Private datepostedField As dateposted
    
    Private datepaidField As datepaid
    
    Private batchkeyField As String
    
    Private adjustmentnoField As String
    
    Private billnoField As String
    
    Private descriptionField As String
    
    ''' <summary>
    ''' Totals are text, so a value such as 125.50 round-trips unchanged, but a caller must parse
    ''' before doing arithmetic. Nothing here checks that totalpaid plus totaldue equals
    ''' totalamount.
    ''' </summary>
    Private totalamountField As String
    
    Private totalpaidField As String
    
    Private totaldueField As String
    
    Private totalselectedField As String
    
    Private whenmodifiedField As String
    
    ''' <summary>
    ''' state is free text, and no list of allowed values is enforced in this class.
    ''' </summary>
    Private stateField As String
    
    Private basecurrField As String
    
    Private currencyField As String
    
    ''' <summary>
    ''' The trx_ totals are stored apart from the untagged totals and from currency and basecurr; no
    ''' code here keeps the two sets in step.
    ''' </summary>
    Private trx_totalamountField As String
    
    Private trx_totalpaidField As String
    
    Private trx_totaldueField As String
    
    Private trx_totalselectedField As String
    
    ''' <summary>
    ''' Both arrays are held by reference, and the getters hand back the same instance, so editing
    ''' an element obtained through a getter changes this object.
    ''' </summary>
    Private customfieldsField() As customfield
    
    Private apadjustmentitemsField() As lineitem
    
    Public Property key() As String
        Get
            Return Me.keyField
        End Get
        Set
            Me.keyField = value
        End Set
    End Property
    
    Public Property vendorid() As String
        Get
            Return Me.vendoridField
        End Get
        Set
            Me.vendoridField = value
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
    
    Public Property billno() As String
        Get
            Return Me.billnoField
        End Get
        Set
            Me.billnoField = value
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
    ''' whenmodified stays a string, so any timestamp format passes through without being parsed as
    ''' a DateTime.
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
    ''' Written as a customfields wrapper with one customfield child per entry. With IsNullable
    ''' false, Nothing entries are skipped instead of written as nil elements, and a Nothing array
    ''' drops the wrapper. On reading, a missing wrapper leaves Nothing, while an empty wrapper
    ''' yields a zero-length array.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
    Public Property customfields() As customfield()
        Get
            Return Me.customfieldsField
        End Get
        Set
            Me.customfieldsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Uses the same wrapper pattern, so an array of two items produces one apadjustmentitems
    ''' element holding two lineitem children.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("lineitem", IsNullable:=false)>  _
    Public Property apadjustmentitems() As lineitem()
        Get
            Return Me.apadjustmentitemsField
        End Get
        Set
            Me.apadjustmentitemsField = value
        End Set
    End Property
End Class
End Namespace
