' Defines plain data classes that the .NET XmlSerializer writes out as XML request elements and
' reads back from them. Each class can stand as its own root element in one shared XML namespace.
' A caller builds a tree of these objects, with top-level requests such as deletes keyed by an
' attribute, a budget conversion, a consolidation, and inventory, kit and purchase transactions
' holding nested line items, customfield arrays and subtotals, and hands the root to the
' serializer. Nothing here validates, parses or formats: numbers such as quantities, costs, prices
' and rates are strings passed through exactly as set, and unset members stay Nothing. Option
' Strict On means callers must convert explicitly, for example quantity = qty.ToString() rather
' than assigning an Integer.
Option Strict On
Option Explicit On

Namespace API21
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class get_closedbooksdate
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class delete_gltransaction

        ''' <summary>
        ''' The identifier of the transaction to delete. Because the property carries
        ''' XmlAttributeAttribute, it is written as a key attribute on the root element, not as a
        ''' child element, and it is left out entirely while Nothing.
        ''' </summary>
        Private keyField As String

        ''' <summary>
        ''' Starts at the [false] member, so a newly built request carries that choice until the
        ''' caller sets externalkey. It is written as an attribute, and the DefaultValueAttribute on
        ''' the property gives the serializer a declared default to compare against when deciding
        ''' whether to emit it.
        ''' </summary>
        Private externalkeyField As delete_gltransactionExternalkey = delete_gltransactionExternalkey.[false]

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property key() As String
            Get
                ' Returns the last assigned value unchanged, including Nothing. No check is made
                ' that a key was ever supplied.
                Return Me.keyField
            End Get
            Set
                ' Any string is accepted. An empty string is written as key="" rather than being
                ' omitted, so only Nothing suppresses the attribute.
                Me.keyField = value
            End Set
        End Property

        '''<remarks/>
        <System.ComponentModel.DefaultValueAttribute(1),
         System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property externalkey() As delete_gltransactionExternalkey
            Get
                ' Returns the stored enum value. Before any assignment this is the [false] member
                ' set in the field initializer.
                Return Me.externalkeyField
            End Get
            Set
                ' Under Option Strict, callers must pass a member of this enum type; a bare
                ' Boolean or Integer needs an explicit conversion.
                Me.externalkeyField = value
            End Set
        End Property
    End Class


    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class delete_recurringgltransaction

        ''' <summary>
        ''' Same role and attribute placement as key on delete_gltransaction. A separate class gives
        ''' this request its own root element name when serialized.
        ''' </summary>
        Private keyField As String

        ''' <summary>
        ''' Typed with its own enum rather than the one on delete_gltransaction. Under Option
        ''' Strict, a value of one enum type cannot be assigned to the other without an explicit
        ''' CType.
        ''' </summary>
        Private externalkeyField As delete_recurringgltransactionExternalkey = delete_recurringgltransactionExternalkey.[false]

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property key() As String
            Get
                ' Returns the stored key as is; Nothing here means no key attribute appears in the
                ' output.
                Return Me.keyField
            End Get
            Set
                ' Stored verbatim. Leading or trailing spaces are kept and sent in the attribute
                ' value.
                Me.keyField = value
            End Set
        End Property

        '''<remarks/>
        <System.ComponentModel.DefaultValueAttribute(1),
         System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property externalkey() As delete_recurringgltransactionExternalkey
            Get
                ' Reads back the enum value, which is [false] until set.
                Return Me.externalkeyField
            End Get
            Set
                ' Only values of delete_recurringgltransactionExternalkey compile here under
                ' Option Strict.
                Me.externalkeyField = value
            End Set
        End Property
    End Class


    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class delete_recurringstatgltrans

        ''' <summary>
        ''' Key attribute for this delete request. It follows the same Nothing-omits and
        ''' empty-writes-empty rules as the other delete classes.
        ''' </summary>
        Private keyField As String

        ''' <summary>
        ''' Initialised to [false] of its own enum type. Changing the initializer changes what every
        ''' new instance sends when externalkey is never set.
        ''' </summary>
        Private externalkeyField As delete_recurringstatgltransExternalkey = delete_recurringstatgltransExternalkey.[false]

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property key() As String
            Get
                ' Returns the key exactly as assigned.
                Return Me.keyField
            End Get
            Set
                ' No trimming or validation; the text becomes the attribute value directly.
                Me.keyField = value
            End Set
        End Property

        '''<remarks/>
        <System.ComponentModel.DefaultValueAttribute(1),
         System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property externalkey() As delete_recurringstatgltransExternalkey
            Get
                ' Returns the current enum choice for the attribute.
                Return Me.externalkeyField
            End Get
            Set
                ' Accepts only delete_recurringstatgltransExternalkey values without an explicit
                ' conversion.
                Me.externalkeyField = value
            End Set
        End Property
    End Class


    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class convert_glbudget_fp_amounts_to_eop

        ''' <summary>
        ''' Every member of this request is a string written as a child element named after its
        ''' property. One left as Nothing produces no element, so each identifier can be left out
        ''' individually. The serializer emits these elements in declaration order, so moving a
        ''' property moves its element in the output.
        ''' </summary>
        Private budgetidField As String

        ''' <summary>
        ''' Text only. An account number such as "4000" and one such as "4000.01" are both sent
        ''' exactly as typed, with no numeric interpretation.
        ''' </summary>
        Private glaccountnoField As String

        ''' <summary>
        ''' Optional dimension identifier. It is omitted from the XML while Nothing and sent as an
        ''' empty element when set to an empty string.
        ''' </summary>
        Private departmentidField As String

        ''' <summary>
        ''' Same optional-string handling as departmentid; no cross-check against other identifiers
        ''' is made here.
        ''' </summary>
        Private locationidField As String

        ''' <summary>
        ''' Optional identifier stored as given.
        ''' </summary>
        Private projectidField As String

        ''' <summary>
        ''' Optional identifier stored as given.
        ''' </summary>
        Private customeridField As String

        ''' <summary>
        ''' Optional identifier stored as given.
        ''' </summary>
        Private vendoridField As String

        ''' <summary>
        ''' Optional identifier stored as given.
        ''' </summary>
        Private employeeidField As String

        ''' <summary>
        ''' Optional identifier stored as given.
        ''' </summary>
        Private itemidField As String

        ''' <summary>
        ''' Optional identifier stored as given; the last of the identifier group before
        ''' convertfromperiod in element order.
        ''' </summary>
        Private classidField As String

        ''' <summary>
        ''' Period text is kept as a string and never parsed here, so whatever the caller sets is
        ''' sent unchanged as the last child element.
        ''' </summary>
        Private convertfromperiodField As String

        '''<remarks/>
        Public Property budgetid() As String
            Get
                Return Me.budgetidField
            End Get
            Set
                ' No trimming or case change happens here: a value of " 100 " keeps its spaces in
                ' the XML text.
                Me.budgetidField = value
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
        Public Property departmentid() As String
            Get
                Return Me.departmentidField
            End Get
            Set
                Me.departmentidField = value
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
        Public Property projectid() As String
            Get
                Return Me.projectidField
            End Get
            Set
                Me.projectidField = value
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
        Public Property vendorid() As String
            Get
                Return Me.vendoridField
            End Get
            Set
                Me.vendoridField = value
            End Set
        End Property

        '''<remarks/>
        Public Property employeeid() As String
            Get
                Return Me.employeeidField
            End Get
            Set
                Me.employeeidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property itemid() As String
            Get
                Return Me.itemidField
            End Get
            Set
                Me.itemidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property classid() As String
            Get
                Return Me.classidField
            End Get
            Set
                Me.classidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property convertfromperiod() As String
            Get
                ' Returns the period string exactly as assigned, or Nothing if never set.
                Return Me.convertfromperiodField
            End Get
            Set
                Me.convertfromperiodField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class create_consolidation

        ''' <summary>
        ''' Book identifier, written as a child element. This class does not check whether it refers
        ''' to anything.
        ''' </summary>
        Private bookidField As String

        ''' <summary>
        ''' Held as text rather than Boolean, so the caller chooses the exact literal written. Under
        ''' Option Strict a Boolean needs explicit conversion, and CStr(True) yields "True" with a
        ''' capital T, which is what would then be sent.
        ''' </summary>
        Private offlineField As String

        ''' <summary>
        ''' Stored and sent as plain text; no format check is made on the address.
        ''' </summary>
        Private emailField As String

        ''' <summary>
        ''' Name of the reporting period, passed through unchanged.
        ''' </summary>
        Private reportingperiodnameField As String

        ''' <summary>
        ''' Serialized as an entities wrapper element holding one csnentity child per array slot, as
        ''' directed by XmlArrayItemAttribute on the property. A Nothing array omits the wrapper,
        ''' while a zero-length array writes an empty entities element.
        ''' </summary>
        Private entitiesField() As csnentity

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
        Public Property offline() As String
            Get
                Return Me.offlineField
            End Get
            Set
                Me.offlineField = value
            End Set
        End Property

        '''<remarks/>
        Public Property email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property

        '''<remarks/>
        Public Property reportingperiodname() As String
            Get
                Return Me.reportingperiodnameField
            End Get
            Set
                Me.reportingperiodnameField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("csnentity", IsNullable:=False)>
        Public Property entities() As csnentity()
            Get
                ' Returns the stored array itself, not a copy, so changing an element of the
                ' result changes what this request will serialize.
                Return Me.entitiesField
            End Get
            Set
                ' Keeps the caller's array reference. Later edits the caller makes to that same
                ' array also reach this request.
                Me.entitiesField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class csnentity

        ''' <summary>
        ''' Identifies the entity for this row, sent as a child element of csnentity.
        ''' </summary>
        Private entityidField As String

        ''' <summary>
        ''' Rates are strings, so the XML carries whatever text the caller produced. For example,
        ''' 1.25D.ToString() under a culture that uses a comma decimal separator gives "1,25", and
        ''' that is what would be sent.
        ''' </summary>
        Private bsrateField As String

        ''' <summary>
        ''' Handled like bsrate. The two are independent and neither is derived from the other here.
        ''' </summary>
        Private warateField As String

        '''<remarks/>
        Public Property entityid() As String
            Get
                ' Returns the entity identifier as assigned.
                Return Me.entityidField
            End Get
            Set
                Me.entityidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property bsrate() As String
            Get
                ' Returns the rate text unchanged.
                Return Me.bsrateField
            End Get
            Set
                Me.bsrateField = value
            End Set
        End Property

        '''<remarks/>
        Public Property warate() As String
            Get
                ' Returns the rate text unchanged.
                Return Me.warateField
            End Get
            Set
                Me.warateField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class entities

        ''' <summary>
        ''' Unlike the entities property on create_consolidation, this class writes its items
        ''' directly as repeated csnentity children with no inner wrapper, because the property uses
        ''' XmlElementAttribute rather than XmlArrayItemAttribute. Three entries yield three sibling
        ''' csnentity elements inside one entities element.
        ''' </summary>
        Private csnentityField() As csnentity

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("csnentity")>
        Public Property csnentity() As csnentity()
            Get
                ' Returns the stored array reference, so element edits through it show up on
                ' serialization.
                Return Me.csnentityField
            End Get
            Set
                ' Stores the reference as given. Setting Nothing removes every csnentity child
                ' from the output.
                Me.csnentityField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class create_stkittransaction

        ''' <summary>
        ''' Transaction type text, sent unchanged; no list of allowed values is enforced here.
        ''' </summary>
        Private transactiontypeField As String

        ''' <summary>
        ''' Nested datecreated object written as its own child element. While Nothing, no date
        ''' element appears at all.
        ''' </summary>
        Private datecreatedField As datecreated

        ''' <summary>
        ''' Optional text linking to a source, stored as given.
        ''' </summary>
        Private createdfromField As String

        ''' <summary>
        ''' Document number text.
        ''' </summary>
        Private documentnoField As String

        ''' <summary>
        ''' Reference number text.
        ''' </summary>
        Private referencenoField As String

        ''' <summary>
        ''' Free text, stored and sent verbatim.
        ''' </summary>
        Private messageField As String

        ''' <summary>
        ''' External identifier text, passed through.
        ''' </summary>
        Private externalidField As String

        ''' <summary>
        ''' Written as a customfields wrapper with one customfield child per array slot; a Nothing
        ''' array leaves the wrapper out.
        ''' </summary>
        Private customfieldsField() As customfield

        ''' <summary>
        ''' Holds a single stkittransitems object, which itself wraps exactly one stkittransitem.
        ''' This request can therefore carry at most one kit line as modelled here.
        ''' </summary>
        Private stkittransitemsField As stkittransitems

        '''<remarks/>
        Public Property transactiontype() As String
            Get
                Return Me.transactiontypeField
            End Get
            Set
                Me.transactiontypeField = value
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
        Public Property createdfrom() As String
            Get
                Return Me.createdfromField
            End Get
            Set
                Me.createdfromField = value
            End Set
        End Property

        '''<remarks/>
        Public Property documentno() As String
            Get
                Return Me.documentnoField
            End Get
            Set
                Me.documentnoField = value
            End Set
        End Property

        '''<remarks/>
        Public Property referenceno() As String
            Get
                Return Me.referencenoField
            End Get
            Set
                Me.referencenoField = value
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

        '''<remarks/>
        Public Property externalid() As String
            Get
                Return Me.externalidField
            End Get
            Set
                Me.externalidField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>
        Public Property customfields() As customfield()
            Get
                ' Returns the array reference held by this request.
                Return Me.customfieldsField
            End Get
            Set
                Me.customfieldsField = value
            End Set
        End Property

        '''<remarks/>
        Public Property stkittransitems() As stkittransitems
            Get
                ' Returns the nested line wrapper, or Nothing if none was attached.
                Return Me.stkittransitemsField
            End Get
            Set
                ' Attaching Nothing removes the stkittransitems element from the output.
                Me.stkittransitemsField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class stkittransitems

        ''' <summary>
        ''' A single item, not an array, so only one stkittransitem child can be represented. If
        ''' this is Nothing while the wrapper is set, an empty stkittransitems element is written.
        ''' </summary>
        Private stkittransitemField As stkittransitem

        '''<remarks/>
        Public Property stkittransitem() As stkittransitem
            Get
                ' Returns the one line held by the wrapper.
                Return Me.stkittransitemField
            End Get
            Set
                Me.stkittransitemField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class stkittransitem

        ''' <summary>
        ''' Item identifier for the kit line, sent as a child element.
        ''' </summary>
        Private itemidField As String

        ''' <summary>
        ''' Description text, stored verbatim.
        ''' </summary>
        Private itemdescField As String

        ''' <summary>
        ''' Warehouse identifier text.
        ''' </summary>
        Private warehouseidField As String

        ''' <summary>
        ''' Quantity is a string: setting "2.50" writes &lt;quantity&gt;2.50&lt;/quantity&gt;
        ''' exactly, with no rounding or reformatting.
        ''' </summary>
        Private quantityField As String

        ''' <summary>
        ''' Unit text, passed through as given.
        ''' </summary>
        Private unitField As String

        ''' <summary>
        ''' Optional location identifier for this line.
        ''' </summary>
        Private locationidField As String

        ''' <summary>
        ''' Optional department identifier for this line.
        ''' </summary>
        Private departmentidField As String

        ''' <summary>
        ''' Per-line custom fields, serialized as a customfields wrapper inside this item, separate
        ''' from the header-level customfields on the request.
        ''' </summary>
        Private customfieldsField() As customfield

        '''<remarks/>
        Public Property itemid() As String
            Get
                Return Me.itemidField
            End Get
            Set
                Me.itemidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property itemdesc() As String
            Get
                Return Me.itemdescField
            End Get
            Set
                Me.itemdescField = value
            End Set
        End Property

        '''<remarks/>
        Public Property warehouseid() As String
            Get
                Return Me.warehouseidField
            End Get
            Set
                Me.warehouseidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property quantity() As String
            Get
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
            End Set
        End Property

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
        Public Property locationid() As String
            Get
                Return Me.locationidField
            End Get
            Set
                Me.locationidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property departmentid() As String
            Get
                Return Me.departmentidField
            End Get
            Set
                Me.departmentidField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set
                Me.customfieldsField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class create_ictransaction

        ''' <summary>
        ''' Header text of the inventory transaction; like all strings here it is not checked
        ''' against any allowed set.
        ''' </summary>
        Private transactiontypeField As String

        ''' <summary>
        ''' Nested date object; omitted from the XML while Nothing.
        ''' </summary>
        Private datecreatedField As datecreated

        Private createdfromField As String

        Private documentnoField As String

        Private referencenoField As String

        Private messageField As String

        Private externalidField As String

        ''' <summary>
        ''' Base currency as text, written only when set.
        ''' </summary>
        Private basecurrField As String

        Private customfieldsField() As customfield

        ''' <summary>
        ''' State text sent as a child element; nothing here restricts its values.
        ''' </summary>
        Private stateField As String

        ''' <summary>
        ''' One ictransitem child inside an ictransitems wrapper per array slot. A zero-length array
        ''' still writes the empty wrapper element.
        ''' </summary>
        Private ictransitemsField() As ictransitem

        ''' <summary>
        ''' Optional subtotal lines in a subtotals wrapper, independent of the item lines. No total
        ''' is computed from them here.
        ''' </summary>
        Private subtotalsField() As subtotal

        '''<remarks/>
        Public Property transactiontype() As String
            Get
                Return Me.transactiontypeField
            End Get
            Set
                Me.transactiontypeField = value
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
        Public Property createdfrom() As String
            Get
                Return Me.createdfromField
            End Get
            Set
                Me.createdfromField = value
            End Set
        End Property

        '''<remarks/>
        Public Property documentno() As String
            Get
                Return Me.documentnoField
            End Get
            Set
                Me.documentnoField = value
            End Set
        End Property

        '''<remarks/>
        Public Property referenceno() As String
            Get
                Return Me.referencenoField
            End Get
            Set
                Me.referencenoField = value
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

        '''<remarks/>
        Public Property externalid() As String
            Get
                Return Me.externalidField
            End Get
            Set
                Me.externalidField = value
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
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set
                Me.customfieldsField = value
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
        <System.Xml.Serialization.XmlArrayItemAttribute("ictransitem", IsNullable:=False)>
        Public Property ictransitems() As ictransitem()
            Get
                ' Returns the line array itself, not a copy.
                Return Me.ictransitemsField
            End Get
            Set
                ' Stores the caller's line array by reference.
                Me.ictransitemsField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("subtotal", IsNullable:=False)>
        Public Property subtotals() As subtotal()
            Get
                Return Me.subtotalsField
            End Get
            Set
                Me.subtotalsField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class ictransitem

        ''' <summary>
        ''' Line item identifier, stored as text.
        ''' </summary>
        Private itemidField As String

        Private itemdescField As String

        Private warehouseidField As String

        ''' <summary>
        ''' Quantity text, sent exactly as set.
        ''' </summary>
        Private quantityField As String

        Private unitField As String

        ''' <summary>
        ''' Cost is kept as text, so "10" and "10.00" produce different XML even though they are
        ''' equal amounts.
        ''' </summary>
        Private costField As String

        Private locationidField As String

        Private departmentidField As String

        ''' <summary>
        ''' Detail rows for this line, each written as an itemdetail element inside an itemdetails
        ''' wrapper.
        ''' </summary>
        Private itemdetailsField() As itemdetail

        ''' <summary>
        ''' Line-level custom fields, separate from the request header's.
        ''' </summary>
        Private customfieldsField() As customfield

        ''' <summary>
        ''' Optional identifier; the group of identifiers from here to classid each follows the
        ''' Nothing-omits rule.
        ''' </summary>
        Private projectidField As String

        Private customeridField As String

        Private vendoridField As String

        Private employeeidField As String

        ''' <summary>
        ''' Last optional identifier on the line, written after employeeid.
        ''' </summary>
        Private classidField As String

        '''<remarks/>
        Public Property itemid() As String
            Get
                Return Me.itemidField
            End Get
            Set
                Me.itemidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property itemdesc() As String
            Get
                Return Me.itemdescField
            End Get
            Set
                Me.itemdescField = value
            End Set
        End Property

        '''<remarks/>
        Public Property warehouseid() As String
            Get
                Return Me.warehouseidField
            End Get
            Set
                Me.warehouseidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property quantity() As String
            Get
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
            End Set
        End Property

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
        Public Property cost() As String
            Get
                Return Me.costField
            End Get
            Set
                Me.costField = value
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
        Public Property departmentid() As String
            Get
                Return Me.departmentidField
            End Get
            Set
                Me.departmentidField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("itemdetail", IsNullable:=False)>
        Public Property itemdetails() As itemdetail()
            Get
                ' Returns the detail array reference held by this line.
                Return Me.itemdetailsField
            End Get
            Set
                Me.itemdetailsField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set
                Me.customfieldsField = value
            End Set
        End Property

        '''<remarks/>
        Public Property projectid() As String
            Get
                Return Me.projectidField
            End Get
            Set
                Me.projectidField = value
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
        Public Property vendorid() As String
            Get
                Return Me.vendoridField
            End Get
            Set
                Me.vendoridField = value
            End Set
        End Property

        '''<remarks/>
        Public Property employeeid() As String
            Get
                Return Me.employeeidField
            End Get
            Set
                Me.employeeidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property classid() As String
            Get
                Return Me.classidField
            End Get
            Set
                Me.classidField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class itemdetail

        ''' <summary>
        ''' Quantity for this detail row, held as text.
        ''' </summary>
        Private quantityField As String

        ''' <summary>
        ''' Holds the text for whichever of lotno or serialno is chosen. Both choices are strings,
        ''' so the serializer cannot tell them apart by type and relies on ItemElementName to pick
        ''' the element name.
        ''' </summary>
        Private itemField As String

        ''' <summary>
        ''' Must be set together with Item, because it names which element, lotno or serialno, the
        ''' text is written under. When reading XML, the serializer fills this in from the element
        ''' it found.
        ''' </summary>
        Private itemElementNameField As ItemChoiceType7

        ''' <summary>
        ''' Optional location text, stored and sent as given.
        ''' </summary>
        Private aisleField As String

        ''' <summary>
        ''' Optional location text, stored and sent as given.
        ''' </summary>
        Private rowField As String

        ''' <summary>
        ''' Optional location text, stored and sent as given.
        ''' </summary>
        Private binField As String

        ''' <summary>
        ''' Nested itemexpiration object, written as a child element only when it is not Nothing.
        ''' </summary>
        Private itemexpirationField As itemexpiration

        '''<remarks/>
        Public Property quantity() As String
            Get
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("lotno", GetType(String)),
            System.Xml.Serialization.XmlElementAttribute("serialno", GetType(String)),
            System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>
        Public Property Item() As String
            Get
                ' Returns the lot or serial text; check ItemElementName to know which one it is.
                Return Me.itemField
            End Get
            Set
                ' Changing only this value keeps the element name previously chosen in
                ' ItemElementName.
                Me.itemField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property ItemElementName() As ItemChoiceType7
            Get
                ' XmlIgnoreAttribute keeps this out of the XML as its own element; it only steers
                ' the element name used for Item.
                Return Me.itemElementNameField
            End Get
            Set
                ' Setting this without setting Item has no visible effect on output, since there
                ' is no text to write.
                Me.itemElementNameField = value
            End Set
        End Property

        '''<remarks/>
        Public Property aisle() As String
            Get
                Return Me.aisleField
            End Get
            Set
                Me.aisleField = value
            End Set
        End Property

        '''<remarks/>
        Public Property row() As String
            Get
                Return Me.rowField
            End Get
            Set
                Me.rowField = value
            End Set
        End Property

        '''<remarks/>
        Public Property bin() As String
            Get
                Return Me.binField
            End Get
            Set
                Me.binField = value
            End Set
        End Property

        '''<remarks/>
        Public Property itemexpiration() As itemexpiration
            Get
                Return Me.itemexpirationField
            End Get
            Set
                Me.itemexpirationField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
          System.SerializableAttribute(),
          System.Diagnostics.DebuggerStepThroughAttribute(),
          System.ComponentModel.DesignerCategoryAttribute("code"),
          System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
          System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class subtotal

        ''' <summary>
        ''' Description text for the subtotal row.
        ''' </summary>
        Private descriptionField As String

        ''' <summary>
        ''' Total as text; nothing here sums or checks it against absval or percentval.
        ''' </summary>
        Private totalField As String

        ''' <summary>
        ''' Absolute amount as text, independent of percentval. This class does not enforce that
        ''' only one of the two is set.
        ''' </summary>
        Private absvalField As String

        ''' <summary>
        ''' Percentage as text; "5" and "0.05" are sent exactly as given, with no scaling.
        ''' </summary>
        Private percentvalField As String

        ''' <summary>
        ''' Optional identifier; this field and the ones after it up to itemid are each omitted
        ''' while Nothing.
        ''' </summary>
        Private locationidField As String

        Private departmentidField As String

        Private projectidField As String

        Private customeridField As String

        Private vendoridField As String

        Private employeeidField As String

        Private classidField As String

        ''' <summary>
        ''' Optional item identifier for the subtotal row.
        ''' </summary>
        Private itemidField As String

        ''' <summary>
        ''' Custom fields attached to this subtotal row only.
        ''' </summary>
        Private customfieldsField() As customfield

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
        Public Property total() As String
            Get
                Return Me.totalField
            End Get
            Set
                Me.totalField = value
            End Set
        End Property

        '''<remarks/>
        Public Property absval() As String
            Get
                Return Me.absvalField
            End Get
            Set
                Me.absvalField = value
            End Set
        End Property

        '''<remarks/>
        Public Property percentval() As String
            Get
                Return Me.percentvalField
            End Get
            Set
                Me.percentvalField = value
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
        Public Property departmentid() As String
            Get
                Return Me.departmentidField
            End Get
            Set
                Me.departmentidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property projectid() As String
            Get
                Return Me.projectidField
            End Get
            Set
                Me.projectidField = value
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
        Public Property vendorid() As String
            Get
                Return Me.vendoridField
            End Get
            Set
                Me.vendoridField = value
            End Set
        End Property

        '''<remarks/>
        Public Property employeeid() As String
            Get
                Return Me.employeeidField
            End Get
            Set
                Me.employeeidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property classid() As String
            Get
                Return Me.classidField
            End Get
            Set
                Me.classidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property itemid() As String
            Get
                Return Me.itemidField
            End Get
            Set
                Me.itemidField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set
                Me.customfieldsField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class create_potransaction

        ''' <summary>
        ''' Purchase transaction type text, sent as given.
        ''' </summary>
        Private transactiontypeField As String

        Private datecreatedField As datecreated

        ''' <summary>
        ''' Nested dateposted object; absent from the XML while Nothing.
        ''' </summary>
        Private datepostedField As dateposted

        Private createdfromField As String

        Private vendoridField As String

        Private documentnoField As String

        Private referencenoField As String

        ''' <summary>
        ''' Vendor's own document number, stored as text.
        ''' </summary>
        Private vendordocnoField As String

        ''' <summary>
        ''' Term name text; no lookup happens here.
        ''' </summary>
        Private termnameField As String

        ''' <summary>
        ''' Nested datedue object, written only when set.
        ''' </summary>
        Private datedueField As datedue

        Private messageField As String

        Private shippingmethodField As String

        ''' <summary>
        ''' Nested returnto object, written as a child element when set.
        ''' </summary>
        Private returntoField As returnto

        ''' <summary>
        ''' Nested payto object, written as a child element when set.
        ''' </summary>
        Private paytoField As payto

        ''' <summary>
        ''' Supporting document identifier text.
        ''' </summary>
        Private supdocidField As String

        Private externalidField As String

        Private basecurrField As String

        ''' <summary>
        ''' Transaction currency as text, separate from basecurr. No conversion between them happens
        ''' here.
        ''' </summary>
        Private currencyField As String

        ''' <summary>
        ''' Parallel to itemsElementNameField: slot i is written as the element named by
        ''' ItemsElementName(i), so both arrays need the same length and order. For example, Items =
        ''' {"1.1"} with the exchrate identifier writes &lt;exchrate&gt;1.1&lt;/exchrate&gt;. An
        ''' exchratedate object must be paired with the exchratedate identifier, or serialization
        ''' fails.
        ''' </summary>
        Private itemsField() As Object

        ''' <summary>
        ''' Names the element for each Items slot. exchrate and exchratetype are both strings, so
        ''' the serializer needs this array to tell them apart.
        ''' </summary>
        Private itemsElementNameField() As ItemsChoiceType5

        Private customfieldsField() As customfield

        ''' <summary>
        ''' State text, passed through unchanged.
        ''' </summary>
        Private stateField As String

        ''' <summary>
        ''' Purchase lines, each written as a potransitem element inside a potransitems wrapper.
        ''' </summary>
        Private potransitemsField() As potransitem

        ''' <summary>
        ''' Optional subtotal rows; they are not derived from the lines.
        ''' </summary>
        Private subtotalsField() As subtotal

        '''<remarks/>
        Public Property transactiontype() As String
            Get
                Return Me.transactiontypeField
            End Get
            Set
                Me.transactiontypeField = value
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
        Public Property createdfrom() As String
            Get
                Return Me.createdfromField
            End Get
            Set
                Me.createdfromField = value
            End Set
        End Property

        '''<remarks/>
        Public Property vendorid() As String
            Get
                Return Me.vendoridField
            End Get
            Set
                Me.vendoridField = value
            End Set
        End Property

        '''<remarks/>
        Public Property documentno() As String
            Get
                Return Me.documentnoField
            End Get
            Set
                Me.documentnoField = value
            End Set
        End Property

        '''<remarks/>
        Public Property referenceno() As String
            Get
                Return Me.referencenoField
            End Get
            Set
                Me.referencenoField = value
            End Set
        End Property

        '''<remarks/>
        Public Property vendordocno() As String
            Get
                Return Me.vendordocnoField
            End Get
            Set
                Me.vendordocnoField = value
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
        Public Property datedue() As datedue
            Get
                Return Me.datedueField
            End Get
            Set
                Me.datedueField = value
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

        '''<remarks/>
        Public Property shippingmethod() As String
            Get
                Return Me.shippingmethodField
            End Get
            Set
                Me.shippingmethodField = value
            End Set
        End Property

        '''<remarks/>
        Public Property returnto() As returnto
            Get
                Return Me.returntoField
            End Get
            Set
                Me.returntoField = value
            End Set
        End Property

        '''<remarks/>
        Public Property payto() As payto
            Get
                Return Me.paytoField
            End Get
            Set
                Me.paytoField = value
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
        Public Property externalid() As String
            Get
                Return Me.externalidField
            End Get
            Set
                Me.externalidField = value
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
        <System.Xml.Serialization.XmlElementAttribute("exchrate", GetType(String)),
            System.Xml.Serialization.XmlElementAttribute("exchratedate", GetType(exchratedate)),
            System.Xml.Serialization.XmlElementAttribute("exchratetype", GetType(String)),
            System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemsElementName")>
        Public Property Items() As Object()
            Get
                ' Returns the mixed Object array; each slot is a String or an exchratedate,
                ' depending on its paired identifier.
                Return Me.itemsField
            End Get
            Set
                ' Assigning a new array without also resetting ItemsElementName can leave the two
                ' arrays mismatched in length.
                Me.itemsField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("ItemsElementName"),
            System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property ItemsElementName() As ItemsChoiceType5()
            Get
                ' Returns the identifier array paired index by index with Items.
                Return Me.itemsElementNameField
            End Get
            Set
                ' Stores the identifiers; they must line up with Items at the time of
                ' serialization, not at assignment.
                Me.itemsElementNameField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set
                Me.customfieldsField = value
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
        <System.Xml.Serialization.XmlArrayItemAttribute("potransitem", IsNullable:=False)>
        Public Property potransitems() As potransitem()
            Get
                Return Me.potransitemsField
            End Get
            Set
                Me.potransitemsField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("subtotal", IsNullable:=False)>
        Public Property subtotals() As subtotal()
            Get
                Return Me.subtotalsField
            End Get
            Set
                Me.subtotalsField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class potransitem

        ''' <summary>
        ''' Item identifier for the purchase line.
        ''' </summary>
        Private itemidField As String

        Private itemdescField As String

        ''' <summary>
        ''' Held as text, so the exact literal sent is the caller's choice; CStr(False) would send
        ''' "False".
        ''' </summary>
        Private taxableField As String

        Private warehouseidField As String

        ''' <summary>
        ''' Quantity text, sent unchanged.
        ''' </summary>
        Private quantityField As String

        Private unitField As String

        ''' <summary>
        ''' Price is text; "9.5" is written as 9.5 and is not padded to two decimal places.
        ''' </summary>
        Private priceField As String

        Private locationidField As String

        Private departmentidField As String

        ''' <summary>
        ''' Line memo text, sent verbatim.
        ''' </summary>
        Private memoField As String

        ''' <summary>
        ''' Detail rows for lot or serial tracking on this line, using the same itemdetail class as
        ''' inventory lines.
        ''' </summary>
        Private itemdetailsField() As itemdetail

        ''' <summary>
        ''' Form text stored as a string and written under the element name form1099.
        ''' </summary>
        Private form1099Field As String

        ''' <summary>
        ''' Line-level custom fields, independent of the header's customfields.
        ''' </summary>
        Private customfieldsField() As customfield

        ''' <summary>
        ''' Optional identifier; this field through classid each produces an element only when set.
        ''' </summary>
        Private projectidField As String

        Private customeridField As String

        Private vendoridField As String

        Private employeeidField As String

        Private classidField As String

        ''' <summary>
        ''' Held as text like taxable, so the caller controls the exact literal written.
        ''' </summary>
        Private billableField As String

        '''<remarks/>
        Public Property itemid() As String
            Get
                Return Me.itemidField
            End Get
            Set
                Me.itemidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property itemdesc() As String
            Get
                Return Me.itemdescField
            End Get
            Set
                Me.itemdescField = value
            End Set
        End Property

        '''<remarks/>
        Public Property taxable() As String
            Get
                Return Me.taxableField
            End Get
            Set
                Me.taxableField = value
            End Set
        End Property

        '''<remarks/>
        Public Property warehouseid() As String
            Get
                Return Me.warehouseidField
            End Get
            Set
                Me.warehouseidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property quantity() As String
            Get
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
            End Set
        End Property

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
        Public Property price() As String
            Get
                Return Me.priceField
            End Get
            Set
                Me.priceField = value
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
        Public Property departmentid() As String
            Get
                Return Me.departmentidField
            End Get
            Set
                Me.departmentidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("itemdetail", IsNullable:=False)>
        Public Property itemdetails() As itemdetail()
            Get
                Return Me.itemdetailsField
            End Get
            Set
                Me.itemdetailsField = value
            End Set
        End Property

        '''<remarks/>
        Public Property form1099() As String
            Get
                Return Me.form1099Field
            End Get
            Set
                Me.form1099Field = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set
                Me.customfieldsField = value
            End Set
        End Property

        '''<remarks/>
        Public Property projectid() As String
            Get
                Return Me.projectidField
            End Get
            Set
                Me.projectidField = value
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
        Public Property vendorid() As String
            Get
                Return Me.vendoridField
            End Get
            Set
                Me.vendoridField = value
            End Set
        End Property

        '''<remarks/>
        Public Property employeeid() As String
            Get
                Return Me.employeeidField
            End Get
            Set
                Me.employeeidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property classid() As String
            Get
                Return Me.classidField
            End Get
            Set
                Me.classidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property billable() As String
            Get
                ' Returns the billable text as assigned, or Nothing.
                Return Me.billableField
            End Get
            Set
                ' Stored verbatim; an empty string writes an empty billable element instead of
                ' omitting it.
                Me.billableField = value
            End Set
        End Property
    End Class
End Namespace
