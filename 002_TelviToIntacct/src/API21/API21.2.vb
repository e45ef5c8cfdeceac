' Defines the data shapes for reading and writing api.v2.1 XML with XmlSerializer, under Option
' Strict Off, which permits implicit narrowing conversions and late binding. Each class keeps
' private backing fields behind public read/write properties. The serializer writes each property
' as a child element named after the property, and on reading it sets the properties from elements
' of the same name. Data flows through nested objects: an invoicebatch holds invoice objects, an
' invoice holds billto, shipto and an array of lineitem, and salestotals holds salestotal rows. No
' property checks, converts or defaults its value, so amounts, dates and flags pass through as the
' exact text received.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace API21
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class warehouse
        
        ''' <summary>
        ''' Warehouse record. With SerializableAttribute, field-based formatters use these private
        ''' field names, while XmlSerializer uses the public property names. Renaming either one
        ''' therefore changes a different wire format. DebuggerStepThrough makes the debugger step
        ''' over every accessor in this class.
        ''' </summary>
        Private warehouseidField As String
        
        Private nameField As String
        
        Private parentidField As String
        
        Private manageridField As String
        
        Private contactnameField As String
        
        ''' <summary>
        ''' Typed as the shipto class rather than text, so the serializer writes it as a nested
        ''' element with its own children. While the field is Nothing, the element is left out of
        ''' the output entirely.
        ''' </summary>
        Private shiptoField As shipto
        
        Private usedinglField As String
        
        Private statusField As String
        
        '''<remarks/>
        Public Property warehouseid() As String
            Get
                ' Returns the field with no fallback. When the warehouseid element was absent from
                ' parsed XML, this reads back as Nothing rather than an empty string, so callers
                ' should test for Nothing before calling string methods on it.
                Return Me.warehouseidField
            End Get
            Set
                ' Stores whatever is passed, unchecked. Assigning Nothing makes the serializer
                ' omit the warehouseid element on the next write, which differs from writing an
                ' empty element.
                Me.warehouseidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property parentid() As String
            Get
                Return Me.parentidField
            End Get
            Set
                Me.parentidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property managerid() As String
            Get
                Return Me.manageridField
            End Get
            Set
                Me.manageridField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property contactname() As String
            Get
                Return Me.contactnameField
            End Get
            Set
                Me.contactnameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property shipto() As shipto
            Get
                ' Hands back the same shipto instance held in the field. Changes a caller makes to
                ' its members show up in this warehouse's output without calling the setter again.
                Return Me.shiptoField
            End Get
            Set
                Me.shiptoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property usedingl() As String
            Get
                Return Me.usedinglField
            End Get
            Set
                ' Kept as text with no Boolean conversion. Whatever spelling arrives, such as
                ' "true" or "T", is stored and written back unchanged, so any comparison is up to
                ' the caller.
                Me.usedinglField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class uom
        
        ''' <summary>
        ''' Unit-of-measure pair made of two text members and no nested objects, so it serializes as
        ''' a flat element with at most two children.
        ''' </summary>
        Private unitField As String
        
        ''' <summary>
        ''' numdecimals is stored as a string, not an integer. A caller needing a number must parse
        ''' it: "2" becomes 2 through Integer.Parse, while non-numeric text such as "two" makes that
        ''' parse throw.
        ''' </summary>
        Private numdecimalsField As String
        
        '''<remarks/>
        Public Property unit() As String
            Get
                Return Me.unitField
            End Get
            Set
                Me.unitField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property numdecimals() As String
            Get
                Return Me.numdecimalsField
            End Get
            Set
                ' Accepts any text, including negative or non-numeric values. No range is enforced
                ' here, so a check on decimal places must happen wherever the value is used.
                Me.numdecimalsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class recurringgltransaction
        
        ''' <summary>
        ''' Recurring journal transaction: text header members (journalid, batchno, description,
        ''' sourceentity), a datecreated object, a list of custom fields and a gltransactionentries
        ''' object that carries the entries.
        ''' </summary>
        Private journalidField As String
        
        Private batchnoField As String
        
        ''' <summary>
        ''' Uses the datecreated type instead of a string, so the creation date is written with that
        ''' type's own child structure rather than as one date text.
        ''' </summary>
        Private datecreatedField As datecreated
        
        Private descriptionField As String
        
        Private sourceentityField As String
        
        ''' <summary>
        ''' Array of customfield. Because of the XmlArrayItem attribute on its property, the items
        ''' are written inside one customfields wrapper element, each as a customfield child.
        ''' </summary>
        Private customfieldsField() As customfield
        
        Private gltransactionentriesField As gltransactionentries
        
        '''<remarks/>
        Public Property journalid() As String
            Get
                Return Me.journalidField
            End Get
            Set
                Me.journalidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property batchno() As String
            Get
                Return Me.batchnoField
            End Get
            Set
                Me.batchnoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property datecreated() As datecreated
            Get
                Return Me.datecreatedField
            End Get
            Set
                Me.datecreatedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property sourceentity() As String
            Get
                Return Me.sourceentityField
            End Get
            Set
                Me.sourceentityField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
        Public Property customfields() As customfield()
            Get
                ' Returns the stored array reference itself, not a copy. Assigning to an element
                ' of the returned array changes this object's list directly.
                Return Me.customfieldsField
            End Get
            Set
                ' IsNullable:=false on the item attribute means a Nothing slot in the array is
                ' skipped on output rather than written as a nil customfield element. Assigning
                ' Nothing drops the whole customfields wrapper.
                Me.customfieldsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property gltransactionentries() As gltransactionentries
            Get
                ' Returns the single gltransactionentries object. Any repetition of entries lives
                ' inside that type, not in an array on this class.
                Return Me.gltransactionentriesField
            End Get
            Set
                Me.gltransactionentriesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class invoice
        
        ''' <summary>
        ''' Invoice record, the widest class here. It holds identity text, four date objects, two
        ''' parallel sets of totals, currency codes, billto and shipto sub-objects, state text and
        ''' an array of line items.
        ''' </summary>
        Private keyField As String
        
        Private customeridField As String
        
        ''' <summary>
        ''' datecreated, dateposted, datedue and datepaid each have their own type. Each is
        ''' therefore serialized with that type's own children, and an absent one reads back as
        ''' Nothing.
        ''' </summary>
        Private datecreatedField As datecreated
        
        Private datepostedField As dateposted
        
        Private datedueField As datedue
        
        Private datepaidField As datepaid
        
        Private termnameField As String
        
        Private batchkeyField As String
        
        Private invoicenoField As String
        
        Private ponumberField As String
        
        ''' <summary>
        ''' Amounts are strings, so no rounding or culture formatting happens here. A total received
        ''' as "1250.50" is stored and written back as exactly that text, and arithmetic needs an
        ''' explicit parse with a chosen culture.
        ''' </summary>
        Private totalamountField As String
        
        Private totalpaidField As String
        
        ''' <summary>
        ''' totaldue is not derived from the other totals. The class keeps no rule that totaldue
        ''' equals totalamount minus totalpaid: values 100, 40 and 70 can all be stored together and
        ''' are written out as given.
        ''' </summary>
        Private totaldueField As String
        
        Private descriptionField As String
        
        ''' <summary>
        ''' The trx_ totals sit beside totalamount, totalpaid and totaldue with no link between the
        ''' two sets. Nothing here recomputes one from the other, so each set must be filled on its
        ''' own.
        ''' </summary>
        Private trx_totalamountField As String
        
        Private trx_totalpaidField As String
        
        Private trx_totaldueField As String
        
        ''' <summary>
        ''' basecurr and currency are separate text members with no comparison between them. An
        ''' invoice may carry equal or different codes, and both are written unchanged.
        ''' </summary>
        Private basecurrField As String
        
        Private currencyField As String
        
        Private billtoField As billto
        
        Private shiptoField As shipto
        
        ''' <summary>
        ''' Held as unparsed text. Comparing two whenmodified values as strings orders them by
        ''' characters, which matches time order only if both use the same fixed-width format.
        ''' </summary>
        Private whenmodifiedField As String
        
        Private stateField As String
        
        Private supdocidField As String
        
        ''' <summary>
        ''' Array of lineitem. Its property's XmlArrayItem attribute wraps the items in one
        ''' invoiceitems element with a lineitem child for each entry.
        ''' </summary>
        Private invoiceitemsField() As lineitem
        
        '''<remarks/>
        Public Property key() As String
            Get
                ' Returns key exactly as stored; an invoice read from XML without a key element
                ' has Nothing here.
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property customerid() As String
            Get
                Return Me.customeridField
            End Get
            Set
                Me.customeridField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property datecreated() As datecreated
            Get
                Return Me.datecreatedField
            End Get
            Set
                Me.datecreatedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property dateposted() As dateposted
            Get
                Return Me.datepostedField
            End Get
            Set
                Me.datepostedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property datedue() As datedue
            Get
                Return Me.datedueField
            End Get
            Set
                Me.datedueField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property datepaid() As datepaid
            Get
                Return Me.datepaidField
            End Get
            Set
                Me.datepaidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property termname() As String
            Get
                Return Me.termnameField
            End Get
            Set
                Me.termnameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property batchkey() As String
            Get
                Return Me.batchkeyField
            End Get
            Set
                Me.batchkeyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property invoiceno() As String
            Get
                Return Me.invoicenoField
            End Get
            Set
                Me.invoicenoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ponumber() As String
            Get
                Return Me.ponumberField
            End Get
            Set
                Me.ponumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property totalamount() As String
            Get
                Return Me.totalamountField
            End Get
            Set
                ' Any string is accepted, including empty or non-numeric text. Validation of the
                ' amount must happen before assignment or after reading.
                Me.totalamountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property totalpaid() As String
            Get
                Return Me.totalpaidField
            End Get
            Set
                Me.totalpaidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property totaldue() As String
            Get
                Return Me.totaldueField
            End Get
            Set
                Me.totaldueField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property trx_totalamount() As String
            Get
                Return Me.trx_totalamountField
            End Get
            Set
                Me.trx_totalamountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property trx_totalpaid() As String
            Get
                Return Me.trx_totalpaidField
            End Get
            Set
                Me.trx_totalpaidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property trx_totaldue() As String
            Get
                Return Me.trx_totaldueField
            End Get
            Set
                Me.trx_totaldueField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property basecurr() As String
            Get
                Return Me.basecurrField
            End Get
            Set
                Me.basecurrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property currency() As String
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property billto() As billto
            Get
                Return Me.billtoField
            End Get
            Set
                ' Replaces the billto reference; the previous object is no longer part of this
                ' invoice's output.
                Me.billtoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property shipto() As shipto
            Get
                Return Me.shiptoField
            End Get
            Set
                Me.shiptoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property whenmodified() As String
            Get
                Return Me.whenmodifiedField
            End Get
            Set
                Me.whenmodifiedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property state() As String
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property supdocid() As String
            Get
                Return Me.supdocidField
            End Get
            Set
                Me.supdocidField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("lineitem", IsNullable:=false)>  _
        Public Property invoiceitems() As lineitem()
            Get
                ' Returns the line-item array itself. Callers must check for Nothing before taking
                ' its Length, because an invoice without an invoiceitems element leaves this field
                ' unset.
                Return Me.invoiceitemsField
            End Get
            Set
                ' Arrays have fixed length, so adding a line item means building a larger array
                ' (for example with ReDim Preserve on a local copy) and assigning it back here.
                Me.invoiceitemsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class invoicebatch
        
        ''' <summary>
        ''' Batch header with text members (key, batchtitle, open, status, totalamount), a
        ''' datecreated object and an embedded array of invoice objects.
        ''' </summary>
        Private keyField As String
        
        Private batchtitleField As String
        
        Private datecreatedField As datecreated
        
        ''' <summary>
        ''' open is text, not a Boolean. Its accepted values are not checked, and the text is
        ''' written back as stored.
        ''' </summary>
        Private openField As String
        
        Private statusField As String
        
        ''' <summary>
        ''' Independent of the invoices held below. Adding or removing an invoice does not change
        ''' this text, so the two can disagree unless a caller keeps them in step.
        ''' </summary>
        Private totalamountField As String
        
        ''' <summary>
        ''' The property's XmlElement("invoice") attribute makes each invoice a repeated invoice
        ''' element directly inside invoicebatch, with no wrapper. This differs from invoiceitems
        ''' inside invoice, which is wrapped.
        ''' </summary>
        Private invoiceField() As invoice
        
        '''<remarks/>
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property batchtitle() As String
            Get
                Return Me.batchtitleField
            End Get
            Set
                Me.batchtitleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property datecreated() As datecreated
            Get
                Return Me.datecreatedField
            End Get
            Set
                Me.datecreatedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property open() As String
            Get
                Return Me.openField
            End Get
            Set
                Me.openField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property totalamount() As String
            Get
                Return Me.totalamountField
            End Get
            Set
                Me.totalamountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("invoice")>  _
        Public Property invoice() As invoice()
            Get
                ' Returns the live array. Code that loops over it should check for Nothing first,
                ' since a batch with no invoice children can leave the field unset.
                Return Me.invoiceField
            End Get
            Set
                ' Assigning a new array replaces the whole set of invoices. The order of the array
                ' is the order the invoice elements are written.
                Me.invoiceField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class journal
        
        ''' <summary>
        ''' Journal record of three text members: symbol, title and status.
        ''' </summary>
        Private symbolField As String
        
        Private titleField As String
        
        Private statusField As String
        
        '''<remarks/>
        Public Property symbol() As String
            Get
                ' Returns symbol unchanged. No trimming or case folding happens, so lookups by
                ' symbol compare the exact stored text.
                Return Me.symbolField
            End Get
            Set
                Me.symbolField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                ' Accepts any status text; no list of allowed values is enforced in this class.
                Me.statusField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class adjjournal
        
        ''' <summary>
        ''' Same three text members as journal but a separate root type, written as an adjjournal
        ''' element. The serializer does not treat adjjournal and journal as interchangeable.
        ''' </summary>
        Private symbolField As String
        
        Private titleField As String
        
        Private statusField As String
        
        '''<remarks/>
        Public Property symbol() As String
            Get
                ' Like journal.symbol, this is raw text, and copying between the two classes is a
                ' member-by-member assignment.
                Return Me.symbolField
            End Get
            Set
                Me.symbolField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class statjournal
        
        ''' <summary>
        ''' Third copy of the symbol, title and status shape, mapped to statjournal. A change made
        ''' to one of journal, adjjournal or statjournal is not carried over to the other two.
        ''' </summary>
        Private symbolField As String
        
        Private titleField As String
        
        Private statusField As String
        
        '''<remarks/>
        Public Property symbol() As String
            Get
                Return Me.symbolField
            End Get
            Set
                Me.symbolField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property title() As String
            Get
                ' Returns title as stored; Nothing when the title element was absent.
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class location
        
        ''' <summary>
        ''' Location record combining text identifiers, startdate and enddate objects, primary,
        ''' shipto and contactinfo sub-objects, and a list of custom fields.
        ''' </summary>
        Private locationidField As String
        
        Private nameField As String
        
        ''' <summary>
        ''' parentid refers to another record only by text. Nothing here resolves it to an object,
        ''' so a parent chain must be followed by looking up each id.
        ''' </summary>
        Private parentidField As String
        
        Private supervisoridField As String
        
        ''' <summary>
        ''' startdate and enddate are separate objects, and no order between them is enforced. An
        ''' enddate earlier than startdate is stored and written as given.
        ''' </summary>
        Private startdateField As startdate
        
        Private enddateField As enddate
        
        Private whenmodifiedField As String
        
        Private statusField As String
        
        ''' <summary>
        ''' The primary object is independent of shipto and contactinfo; setting one does not fill
        ''' in the others.
        ''' </summary>
        Private primaryField As primary
        
        Private shiptoField As shipto
        
        Private contactinfoField As contactinfo
        
        ''' <summary>
        ''' Custom fields for the location. Its property wraps them in a customfields element, with
        ''' each item as a customfield child and Nothing items skipped.
        ''' </summary>
        Private customfieldsField() As customfield
        
        '''<remarks/>
        Public Property locationid() As String
            Get
                Return Me.locationidField
            End Get
            Set
                Me.locationidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property parentid() As String
            Get
                Return Me.parentidField
            End Get
            Set
                Me.parentidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property supervisorid() As String
            Get
                Return Me.supervisoridField
            End Get
            Set
                Me.supervisoridField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property startdate() As startdate
            Get
                ' Returns the startdate object itself; members set on it later still appear in
                ' this location's output.
                Return Me.startdateField
            End Get
            Set
                Me.startdateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property enddate() As enddate
            Get
                Return Me.enddateField
            End Get
            Set
                Me.enddateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property whenmodified() As String
            Get
                Return Me.whenmodifiedField
            End Get
            Set
                Me.whenmodifiedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property primary() As primary
            Get
                Return Me.primaryField
            End Get
            Set
                Me.primaryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property shipto() As shipto
            Get
                Return Me.shiptoField
            End Get
            Set
                Me.shiptoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property contactinfo() As contactinfo
            Get
                Return Me.contactinfoField
            End Get
            Set
                Me.contactinfoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
        Public Property customfields() As customfield()
            Get
                ' Returns the stored array without copying; null-check before indexing.
                Return Me.customfieldsField
            End Get
            Set
                Me.customfieldsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class locationentity
        
        ''' <summary>
        ''' Reduced location view with five text members and no nested objects, so it serializes as
        ''' a flat element whose children are plain text.
        ''' </summary>
        Private locationidField As String
        
        Private nameField As String
        
        ''' <summary>
        ''' locationtype is free text, and no set of allowed types is checked.
        ''' </summary>
        Private locationtypeField As String
        
        ''' <summary>
        ''' currency is kept as text, so a code such as "USD" is written back exactly, including its
        ''' case.
        ''' </summary>
        Private currencyField As String
        
        Private statusField As String
        
        '''<remarks/>
        Public Property locationid() As String
            Get
                Return Me.locationidField
            End Get
            Set
                Me.locationidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property locationtype() As String
            Get
                Return Me.locationtypeField
            End Get
            Set
                Me.locationtypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property currency() As String
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class supdocfolder
        
        ''' <summary>
        ''' Folder record whose eight members are all text, including creationdate and lastmodified.
        ''' Date values therefore round-trip in whatever format they arrived in.
        ''' </summary>
        Private nameField As String
        
        Private descriptionField As String
        
        ''' <summary>
        ''' parentfolder names another folder only as text. Nested folders are linked by matching
        ''' this value, and nothing here checks that the parent exists.
        ''' </summary>
        Private parentfolderField As String
        
        Private creationdateField As String
        
        Private createdbyField As String
        
        ''' <summary>
        ''' lastmodified is not updated by the setters of this class. Changing any member leaves it
        ''' as it was until a caller assigns it.
        ''' </summary>
        Private lastmodifiedField As String
        
        Private lastmodifiedbyField As String
        
        Private statusField As String
        
        '''<remarks/>
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property parentfolder() As String
            Get
                Return Me.parentfolderField
            End Get
            Set
                Me.parentfolderField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property creationdate() As String
            Get
                Return Me.creationdateField
            End Get
            Set
                Me.creationdateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property createdby() As String
            Get
                Return Me.createdbyField
            End Get
            Set
                Me.createdbyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property lastmodified() As String
            Get
                Return Me.lastmodifiedField
            End Get
            Set
                Me.lastmodifiedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property lastmodifiedby() As String
            Get
                Return Me.lastmodifiedbyField
            End Get
            Set
                Me.lastmodifiedbyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class supdoc
        
        ''' <summary>
        ''' Document record: five text members (supdocid, folder, description, creationdate,
        ''' createdby) and one attachments object.
        ''' </summary>
        Private supdocidField As String
        
        ''' <summary>
        ''' folder holds text only. Nothing in this class checks that a folder by that value exists.
        ''' </summary>
        Private folderField As String
        
        Private descriptionField As String
        
        Private creationdateField As String
        
        Private createdbyField As String
        
        ''' <summary>
        ''' All attachment content sits inside the attachments object. While it is Nothing, no
        ''' attachments element is written.
        ''' </summary>
        Private attachmentsField As attachments
        
        '''<remarks/>
        Public Property supdocid() As String
            Get
                Return Me.supdocidField
            End Get
            Set
                Me.supdocidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property folder() As String
            Get
                Return Me.folderField
            End Get
            Set
                Me.folderField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property creationdate() As String
            Get
                Return Me.creationdateField
            End Get
            Set
                Me.creationdateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property createdby() As String
            Get
                Return Me.createdbyField
            End Get
            Set
                Me.createdbyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property attachments() As attachments
            Get
                ' Returns the attachments object itself, so members added to it through this
                ' reference appear on the next serialization.
                Return Me.attachmentsField
            End Get
            Set
                Me.attachmentsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class glbook
        
        ''' <summary>
        ''' Book record with eight text members and six nested objects: bookcontact,
        ''' ctanetassetacct, ctanetincomeacct, bookstatjournal, budgetheader and department.
        ''' </summary>
        Private bookidField As String
        
        Private descriptionField As String
        
        Private currencyField As String
        
        ''' <summary>
        ''' Each of the six nested members has its own type. An absent element leaves the matching
        ''' property as Nothing, and a Nothing property is left out on write.
        ''' </summary>
        Private bookcontactField As bookcontact
        
        Private ctanetassetacctField As ctanetassetacct
        
        Private ctanetincomeacctField As ctanetincomeacct
        
        Private bookstatjournalField As bookstatjournal
        
        Private budgetheaderField As budgetheader
        
        Private departmentField As department
        
        ''' <summary>
        ''' exchratetype, bstransmethod and istransmethod are plain text with no allowed-value
        ''' check; the caller decides what values mean.
        ''' </summary>
        Private exchratetypeField As String
        
        Private bstransmethodField As String
        
        Private istransmethodField As String
        
        Private eenameField As String
        
        ''' <summary>
        ''' autoelimination is text rather than a Boolean; values pass through unconverted.
        ''' </summary>
        Private autoeliminationField As String
        
        '''<remarks/>
        Public Property bookid() As String
            Get
                Return Me.bookidField
            End Get
            Set
                Me.bookidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property currency() As String
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property bookcontact() As bookcontact
            Get
                Return Me.bookcontactField
            End Get
            Set
                Me.bookcontactField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ctanetassetacct() As ctanetassetacct
            Get
                Return Me.ctanetassetacctField
            End Get
            Set
                Me.ctanetassetacctField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ctanetincomeacct() As ctanetincomeacct
            Get
                Return Me.ctanetincomeacctField
            End Get
            Set
                Me.ctanetincomeacctField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property bookstatjournal() As bookstatjournal
            Get
                Return Me.bookstatjournalField
            End Get
            Set
                Me.bookstatjournalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property budgetheader() As budgetheader
            Get
                Return Me.budgetheaderField
            End Get
            Set
                Me.budgetheaderField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property department() As department
            Get
                Return Me.departmentField
            End Get
            Set
                Me.departmentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property exchratetype() As String
            Get
                Return Me.exchratetypeField
            End Get
            Set
                Me.exchratetypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property bstransmethod() As String
            Get
                Return Me.bstransmethodField
            End Get
            Set
                Me.bstransmethodField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property istransmethod() As String
            Get
                Return Me.istransmethodField
            End Get
            Set
                Me.istransmethodField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property eename() As String
            Get
                Return Me.eenameField
            End Get
            Set
                Me.eenameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property autoelimination() As String
            Get
                Return Me.autoeliminationField
            End Get
            Set
                Me.autoeliminationField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class glbookdetail
        
        ''' <summary>
        ''' Two text members pairing a bookid with a detail value; neither is parsed or checked.
        ''' </summary>
        Private bookidField As String
        
        Private detailField As String
        
        '''<remarks/>
        Public Property bookid() As String
            Get
                Return Me.bookidField
            End Get
            Set
                Me.bookidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property detail() As String
            Get
                Return Me.detailField
            End Get
            Set
                Me.detailField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class glbooklocations
        
        ''' <summary>
        ''' Links a bookkey with a location's locationid and name, and adds a bookentityjournal
        ''' object.
        ''' </summary>
        Private bookkeyField As String
        
        Private locationidField As String
        
        Private nameField As String
        
        ''' <summary>
        ''' Nested bookentityjournal object. It is Nothing unless the element was present on read or
        ''' a caller assigns it.
        ''' </summary>
        Private bookentityjournalField As bookentityjournal
        
        '''<remarks/>
        Public Property bookkey() As String
            Get
                Return Me.bookkeyField
            End Get
            Set
                Me.bookkeyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property locationid() As String
            Get
                Return Me.locationidField
            End Get
            Set
                Me.locationidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property bookentityjournal() As bookentityjournal
            Get
                Return Me.bookentityjournalField
            End Get
            Set
                Me.bookentityjournalField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class glbookacctgroups
        
        ''' <summary>
        ''' Pairs two text keys, bookkey and acctgroupkey, with no nested objects; the pairing is
        ''' kept only as text.
        ''' </summary>
        Private bookkeyField As String
        
        Private acctgroupkeyField As String
        
        '''<remarks/>
        Public Property bookkey() As String
            Get
                Return Me.bookkeyField
            End Get
            Set
                Me.bookkeyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property acctgroupkey() As String
            Get
                Return Me.acctgroupkeyField
            End Get
            Set
                Me.acctgroupkeyField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class glbookacctratetypes
        
        ''' <summary>
        ''' Rate-type record for one account in a book: bookkey, account number and title, rate-type
        ''' text, and an optional override rate and expiry, all as strings.
        ''' </summary>
        Private bookkeyField As String
        
        Private glaccountnoField As String
        
        Private glaccounttitleField As String
        
        Private glacctratetypesField As String
        
        ''' <summary>
        ''' Declared in lower case as overriderateField. The property below reads and writes it as
        ''' overrideRateField, which names this same field because Visual Basic identifiers ignore
        ''' case.
        ''' </summary>
        Private overriderateField As String
        
        ''' <summary>
        ''' overrideexpirydate is text, so any expiry comparison against a date needs the caller to
        ''' parse it first.
        ''' </summary>
        Private overrideexpirydateField As String
        
        '''<remarks/>
        Public Property bookkey() As String
            Get
                Return Me.bookkeyField
            End Get
            Set
                Me.bookkeyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property glaccountno() As String
            Get
                Return Me.glaccountnoField
            End Get
            Set
                Me.glaccountnoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property glaccounttitle() As String
            Get
                Return Me.glaccounttitleField
            End Get
            Set
                Me.glaccounttitleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property glacctratetypes() As String
            Get
                Return Me.glacctratetypesField
            End Get
            Set
                Me.glacctratetypesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property overriderate() As String
            Get
                ' The mixed-case name refers to overriderateField declared above; no second field
                ' is created.
                Return Me.overrideRateField
            End Get
            Set
                Me.overrideRateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property overrideexpirydate() As String
            Get
                ' Matches overrideexpirydateField in the same case-insensitive way as
                ' overriderate.
                Return Me.overrideExpiryDateField
            End Get
            Set
                ' Any text is accepted, including a value that cannot be parsed as a date.
                Me.overrideExpiryDateField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class csnhistory
        
        ''' <summary>
        ''' History row with nine text members covering book, location, period, timing, who started
        ''' it, two rates, status and a message.
        ''' </summary>
        Private bookkeyField As String
        
        Private locationnameField As String
        
        Private periodnameField As String
        
        ''' <summary>
        ''' actiontime is kept as text, so its format is whatever the source sent.
        ''' </summary>
        Private actiontimeField As String
        
        Private startedbyField As String
        
        ''' <summary>
        ''' warate and bsrate are rates held as text. A value such as "1.2345" keeps its four
        ''' decimals exactly until a caller parses it, and no rounding is applied here.
        ''' </summary>
        Private warateField As String
        
        Private bsrateField As String
        
        Private statusField As String
        
        ''' <summary>
        ''' message is free text, written back unchanged, including any line breaks it contains.
        ''' </summary>
        Private messageField As String
        
        '''<remarks/>
        Public Property bookkey() As String
            Get
                Return Me.bookkeyField
            End Get
            Set
                Me.bookkeyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property locationname() As String
            Get
                Return Me.locationnameField
            End Get
            Set
                Me.locationnameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property periodname() As String
            Get
                Return Me.periodnameField
            End Get
            Set
                Me.periodnameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property actiontime() As String
            Get
                Return Me.actiontimeField
            End Get
            Set
                Me.actiontimeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property startedby() As String
            Get
                Return Me.startedbyField
            End Get
            Set
                Me.startedbyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property warate() As String
            Get
                Return Me.warateField
            End Get
            Set
                Me.warateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property bsrate() As String
            Get
                Return Me.bsrateField
            End Get
            Set
                Me.bsrateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class company_info
        
        ''' <summary>
        ''' Two text members, title and name. The class name contains an underscore, and the
        ''' serializer uses it as-is, so the element is named company_info.
        ''' </summary>
        Private titleField As String
        
        Private nameField As String
        
        '''<remarks/>
        Public Property title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class trxcurrencies
        
        ''' <summary>
        ''' Carries a single code text member. One object holds one code, so several currency codes
        ''' need several objects.
        ''' </summary>
        Private codeField As String
        
        '''<remarks/>
        Public Property code() As String
            Get
                ' Returns the code exactly as stored, with no upper-casing or trimming.
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class reportingperiod
        
        ''' <summary>
        ''' Period record with name, two heading titles, startdate and enddate objects, and
        ''' budgetable and status text.
        ''' </summary>
        Private nameField As String
        
        Private headingtitleField As String
        
        ''' <summary>
        ''' headingtitle2 is a separate member from headingtitle; setting one never fills the other.
        ''' </summary>
        Private headingtitle2Field As String
        
        Private startdateField As startdate
        
        Private enddateField As enddate
        
        ''' <summary>
        ''' budgetable is text, not a Boolean, and is written back as stored.
        ''' </summary>
        Private budgetableField As String
        
        Private statusField As String
        
        '''<remarks/>
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property headingtitle() As String
            Get
                Return Me.headingtitleField
            End Get
            Set
                Me.headingtitleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property headingtitle2() As String
            Get
                Return Me.headingtitle2Field
            End Get
            Set
                Me.headingtitle2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property startdate() As startdate
            Get
                ' Returns the startdate object; as with location, no order against enddate is
                ' checked.
                Return Me.startdateField
            End Get
            Set
                Me.startdateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property enddate() As enddate
            Get
                Return Me.enddateField
            End Get
            Set
                Me.enddateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property budgetable() As String
            Get
                Return Me.budgetableField
            End Get
            Set
                Me.budgetableField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class salestotals

        ''' <summary>
        ''' Container for salestotal rows. The property's XmlElement("salestotal") attribute writes
        ''' them as repeated salestotal children of salestotals, with no extra wrapper.
        ''' </summary>
        Private salestotalField As salestotal()

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("salestotal")>  _
        Public Property salestotal() As salestotal()
            Get
                ' Returns the live array. Check for Nothing before reading its Length, since a
                ' salestotals element with no rows can leave it unset.
                Return Me.salestotalField
            End Get
            Set
                ' Assigning replaces all rows; element order in the array is the order of output.
                Me.salestotalField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Partial Public Class salestotal

        ''' <summary>
        ''' One aggregate row with customerid, itemid, productlineid, quantity and totalamount, all
        ''' held as text.
        ''' </summary>
        Private customeridField As String

        Private itemidField As String

        Private productlineidField As String

        ''' <summary>
        ''' quantity and totalamount are text, and no unit price is stored. A caller wanting one
        ''' must parse both, for example totalamount "30.00" over quantity "4" gives 7.5.
        ''' </summary>
        Private quantityField As String

        ''' <summary>
        ''' No rule ties totalamount to quantity in this class; each is stored and written
        ''' independently.
        ''' </summary>
        Private totalamountField As String

        ''' <remarks/>
        Public Property customerid() As String
            Get
                Return Me.customeridField
            End Get
            Set
                Me.customeridField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property itemid() As String
            Get
                Return Me.itemidField
            End Get
            Set
                Me.itemidField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property productlineid() As String
            Get
                Return Me.productlineidField
            End Get
            Set
                Me.productlineidField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property quantity() As String
            Get
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property totalamount() As String
            Get
                Return Me.totalamountField
            End Get
            Set
                ' Accepts any string, including values that would not parse as a number.
                Me.totalamountField = value
            End Set
        End Property
    End Class
End Namespace
