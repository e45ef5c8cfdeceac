' Holds one vendor bill as a property bag that XmlSerializer maps to and from a bill element. The
' accessors only store and return fields, so amounts, flags, state and identifiers stay as raw
' strings without validation. Dates, custom fields, line items and the pay-to and return-to
' contacts are nested objects or arrays written as child elements. A billbatch carries bills as
' repeated children, and termname refers to a term only by its text.
Imports System.Xml.Serialization

Namespace API21
''' <summary>
''' AnonymousType and XmlRoot allow a bill to be the root of a document. IsNullable false stops the
''' root from being written as nil. Child order follows the declaration order below, because no
''' Order attribute is given.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class bill
    
    ''' <summary>
    ''' A Nothing key omits the element, while an empty string writes it empty.
    ''' </summary>
    Private keyField As String
    
    Private vendoridField As String
    
    ''' <summary>
    ''' Each of the four date members is a nested object, and a Nothing date drops its element.
    ''' </summary>
    Private datecreatedField As datecreated
    
    Private datepostedField As dateposted
    
    Private datedueField As datedue
    
    Private datepaidField As datepaid
    
    ''' <summary>
    ''' termname is only text and is not tied to an apterm object here, so nothing recomputes
    ''' datedue from it.
    ''' </summary>
    Private termnameField As String
    
    Private batchkeyField As String
    
    Private billnoField As String
    
    Private ponumberField As String
    
    ''' <summary>
    ''' Totals are strings; 200.00 paid 50.00 due 150.00 would be stored as given, with no check
    ''' that they add up.
    ''' </summary>
    Private totalamountField As String
    
    Private totalpaidField As String
    
    Private totaldueField As String
    
    ''' <summary>
    ''' onhold is a string, so any flag value is accepted.
    ''' </summary>
    Private onholdField As String
    
    Private descriptionField As String
    
    ''' <summary>
    ''' The trx_ totals are kept apart from the untagged totals and from currency and basecurr, and
    ''' nothing here reconciles them.
    ''' </summary>
    Private trx_totalamountField As String
    
    Private trx_totalpaidField As String
    
    Private trx_totaldueField As String
    
    Private basecurrField As String
    
    Private currencyField As String
    
    ''' <summary>
    ''' Arrays and nested contacts are held by reference, and the getters return the same instances.
    ''' </summary>
    Private customfieldsField() As customfield
    
    Private billitemsField() As lineitem
    
    ''' <summary>
    ''' The payto and returnto contact objects each serialize as one nested element, which is
    ''' dropped when it is Nothing.
    ''' </summary>
    Private paytoField As payto
    
    Private returntoField As returnto
    
    ''' <summary>
    ''' whenmodified, state and supdocid are declared after the contacts, so their elements come
    ''' last in output.
    ''' </summary>
    Private whenmodifiedField As String
    
    Private stateField As String
    
    Private supdocidField As String
    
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
    
    Public Property datedue() As datedue
        Get
            Return Me.datedueField
        End Get
        Set
            Me.datedueField = value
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
    
    Public Property termname() As String
        Get
            Return Me.termnameField
        End Get
        Set
            Me.termnameField = value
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
    
    Public Property billno() As String
        Get
            Return Me.billnoField
        End Get
        Set
            Me.billnoField = value
        End Set
    End Property
    
    Public Property ponumber() As String
        Get
            Return Me.ponumberField
        End Get
        Set
            Me.ponumberField = value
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
    
    Public Property onhold() As String
        Get
            Return Me.onholdField
        End Get
        Set
            Me.onholdField = value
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
    
    ''' <summary>
    ''' Written as a customfields wrapper with one customfield child per entry. Nothing entries are
    ''' skipped because IsNullable is false, and a Nothing array omits the wrapper.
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
    ''' Written as a billitems wrapper with lineitem children. On reading, an empty wrapper gives a
    ''' zero-length array, and a missing one leaves Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("lineitem", IsNullable:=false)>  _
    Public Property billitems() As lineitem()
        Get
            Return Me.billitemsField
        End Get
        Set
            Me.billitemsField = value
        End Set
    End Property
    
    Public Property payto() As payto
        Get
            Return Me.paytoField
        End Get
        Set
            Me.paytoField = value
        End Set
    End Property
    
    Public Property returnto() As returnto
        Get
            Return Me.returntoField
        End Get
        Set
            Me.returntoField = value
        End Set
    End Property
    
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
    
    Public Property supdocid() As String
        Get
            Return Me.supdocidField
        End Get
        Set
            Me.supdocidField = value
        End Set
    End Property
End Class
End Namespace
