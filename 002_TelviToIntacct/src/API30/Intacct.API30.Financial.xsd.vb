' Holds plain data classes that XmlSerializer turns into XML elements named after each class:
' update_taxdetail, create_taxschedule, update_taxschedule, create_taxschedulemap,
' update_revrecschedule, record_cctransaction, ccpayitem, record_otherreceipt, record_deposit and
' create_checkingaccount. A caller builds an instance, sets the properties it needs and serializes
' it. Every property is a field-backed getter and setter with no checks, so nothing here rejects a
' missing or inconsistent value. Child elements follow the property order, and a property left
' Nothing produces no element. Where one of several elements may appear, the property is typed
' Object and the runtime type of the assigned value picks the element name.
Option Strict On
Imports System.Xml.Serialization

Namespace API30
''' <summary>
''' AnonymousType together with an XmlRoot in the empty namespace makes this class serialize as an
''' unqualified root element named update_taxdetail. Serializable lets formatters copy the private
''' fields. DebuggerStepThrough makes the debugger step over these trivial accessors.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class update_taxdetail
    
    ''' <summary>
    ''' Each child field is held as its own element class rather than as a string, so that class
    ''' supplies the element's text and any attributes. A field left Nothing writes no element,
    ''' which lets an update send only the elements it sets.
    ''' </summary>
    Private descriptionField As description
    
    Private taxtypeField As taxtype
    
    Private valueField As value
    
    Private mintaxableField As mintaxable
    
    Private maxtaxableField As maxtaxable
    
    Private includeField As include
    
    Private mintaxField As mintax
    
    Private maxtaxField As maxtax
    
    Private glaccountnoField As glaccountno
    
    Private accountlabelField As accountlabel
    
    Private taxauthorityField As taxauthority
    
    Private statusField As status
    
    ''' <summary>
    ''' Unlike the element-typed fields above, this is a plain string written as an attribute on the
    ''' update_taxdetail root element.
    ''' </summary>
    Private detailidField As String
    
    ''' <summary>
    ''' Starts at the same value given to DefaultValue on set_nulls. An untouched instance therefore
    ''' writes no set_nulls attribute. Changing one of the two without the other would make the
    ''' attribute appear on every request.
    ''' </summary>
    Private set_nullsField As update_taxdetailSet_nulls = update_taxdetailSet_nulls.false
    
    ''' <summary>
    ''' Elements are written in the order of the properties from here down to status. Moving a
    ''' property changes the XML sequence that the receiving schema sees.
    ''' </summary>
    Public Property description() As description
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property
    
    Public Property taxtype() As taxtype
        Get
            Return Me.taxtypeField
        End Get
        Set
            Me.taxtypeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Inside this Set, value names the incoming argument, not this property, because the parameter
    ''' shadows the member. The assignment therefore stores the new object.
    ''' </summary>
    Public Property value() As value
        Get
            Return Me.valueField
        End Get
        Set
            Me.valueField = value
        End Set
    End Property
    
    Public Property mintaxable() As mintaxable
        Get
            Return Me.mintaxableField
        End Get
        Set
            Me.mintaxableField = value
        End Set
    End Property
    
    Public Property maxtaxable() As maxtaxable
        Get
            Return Me.maxtaxableField
        End Get
        Set
            Me.maxtaxableField = value
        End Set
    End Property
    
    Public Property include() As include
        Get
            Return Me.includeField
        End Get
        Set
            Me.includeField = value
        End Set
    End Property
    
    Public Property mintax() As mintax
        Get
            Return Me.mintaxField
        End Get
        Set
            Me.mintaxField = value
        End Set
    End Property
    
    Public Property maxtax() As maxtax
        Get
            Return Me.maxtaxField
        End Get
        Set
            Me.maxtaxField = value
        End Set
    End Property
    
    Public Property glaccountno() As glaccountno
        Get
            Return Me.glaccountnoField
        End Get
        Set
            Me.glaccountnoField = value
        End Set
    End Property
    
    Public Property accountlabel() As accountlabel
        Get
            Return Me.accountlabelField
        End Get
        Set
            Me.accountlabelField = value
        End Set
    End Property
    
    Public Property taxauthority() As taxauthority
        Get
            Return Me.taxauthorityField
        End Get
        Set
            Me.taxauthorityField = value
        End Set
    End Property
    
    Public Property status() As status
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlAttribute puts this on the root element as detailid="...". Nothing drops the attribute,
    ''' while an empty string still writes an empty attribute.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property detailid() As String
        Get
            Return Me.detailidField
        End Get
        Set
            Me.detailidField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlSerializer compares set_nulls with DefaultValue and skips the attribute when they match,
    ''' so only a non-default choice reaches the XML. Reading XML without the attribute leaves the
    ''' field at its initial value.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(update_taxdetailSet_nulls.false)>  _
    Public Property set_nulls() As update_taxdetailSet_nulls
        Get
            Return Me.set_nullsField
        End Get
        Set
            Me.set_nullsField = value
        End Set
    End Property
End Class

''' <summary>
''' Root element create_taxschedule with four child elements in the order scheduleid, description,
''' taxtype, status. Here scheduleid is an element; in update_taxschedule it is an attribute.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class create_taxschedule
    
    ''' <summary>
    ''' Element-typed here. The same name is a String attribute in update_taxschedule, so values
    ''' cannot be passed between the two classes without conversion.
    ''' </summary>
    Private scheduleidField As scheduleid
    
    Private descriptionField As description
    
    Private taxtypeField As taxtype
    
    Private statusField As status
    
    Public Property scheduleid() As scheduleid
        Get
            Return Me.scheduleidField
        End Get
        Set
            Me.scheduleidField = value
        End Set
    End Property
    
    Public Property description() As description
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property
    
    Public Property taxtype() As taxtype
        Get
            Return Me.taxtypeField
        End Get
        Set
            Me.taxtypeField = value
        End Set
    End Property
    
    Public Property status() As status
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
End Class

''' <summary>
''' Carries the same description, taxtype and status elements as create_taxschedule, but moves
''' scheduleid to a string attribute on the root. Each of the three elements is omitted when
''' Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class update_taxschedule
    
    Private descriptionField As description
    
    Private taxtypeField As taxtype
    
    Private statusField As status
    
    ''' <summary>
    ''' Serialized only as the scheduleid attribute of update_taxschedule, never as a child element,
    ''' because of the XmlAttribute on its property.
    ''' </summary>
    Private scheduleidField As String
    
    Public Property description() As description
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property
    
    Public Property taxtype() As taxtype
        Get
            Return Me.taxtypeField
        End Get
        Set
            Me.taxtypeField = value
        End Set
    End Property
    
    Public Property status() As status
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Nothing omits the attribute entirely, leaving the update element with no scheduleid
    ''' attribute.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property scheduleid() As String
        Get
            Return Me.scheduleidField
        End Get
        Set
            Me.scheduleidField = value
        End Set
    End Property
End Class

''' <summary>
''' Root element create_taxschedulemap. Between documenttype and taxgroup it writes exactly one
''' alternative element chosen through Item, then scheduleid and module.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class create_taxschedulemap
    
    Private documenttypeField As documenttype
    
    ''' <summary>
    ''' Holds an accountgroup or an itemtaxgroup instance, or Nothing to write neither element.
    ''' </summary>
    Private itemField As Object
    
    Private taxgroupField As taxgroup
    
    Private scheduleidField As scheduleid
    
    ''' <summary>
    ''' The brackets escape the VB keyword Module; the field's type and the serialized element are
    ''' still named module.
    ''' </summary>
    Private moduleField As [module]
    
    Public Property documenttype() As documenttype
        Get
            Return Me.documenttypeField
        End Get
        Set
            Me.documenttypeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The serializer picks the element name from the runtime type: an accountgroup instance
    ''' becomes &lt;accountgroup&gt; and an itemtaxgroup becomes &lt;itemtaxgroup&gt;. Assigning any
    ''' other type, such as a String, makes serialization throw InvalidOperationException.
    ''' Deserializing sets Item to whichever of the two elements appears.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("accountgroup",GetType(accountgroup)),  _
     System.Xml.Serialization.XmlElementAttribute("itemtaxgroup",GetType(itemtaxgroup))>  _
    Public Property Item() As Object
        Get
            ' Returns Object, so under Option Strict On callers must test TypeOf against
            ' accountgroup or itemtaxgroup and cast explicitly before using members.
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
        End Set
    End Property
    
    Public Property taxgroup() As taxgroup
        Get
            Return Me.taxgroupField
        End Get
        Set
            Me.taxgroupField = value
        End Set
    End Property
    
    Public Property scheduleid() As scheduleid
        Get
            Return Me.scheduleidField
        End Get
        Set
            Me.scheduleidField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Bracketed for the same keyword clash as its field; callers write obj.[module] or obj.module,
    ''' and the XML element is module.
    ''' </summary>
    Public Property [module]() As [module]
        Get
            Return Me.moduleField
        End Get
        Set
            Me.moduleField = value
        End Set
    End Property
End Class

''' <summary>
''' Root element update_revrecschedule: single recordno and memo elements, followed by a
''' revrecentries wrapper holding revrecentry children.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class update_revrecschedule
    
    Private recordnoField As recordno
    
    Private memoField As memo
    
    ''' <summary>
    ''' Array of entries serialized inside the revrecentries wrapper. Order in the array is order in
    ''' the XML.
    ''' </summary>
    Private revrecentriesField() As revrecentry
    
    Public Property recordno() As recordno
        Get
            Return Me.recordnoField
        End Get
        Set
            Me.recordnoField = value
        End Set
    End Property
    
    Public Property memo() As memo
        Get
            Return Me.memoField
        End Get
        Set
            Me.memoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlArrayItem writes one &lt;revrecentry&gt; per array entry inside &lt;revrecentries&gt;. A
    ''' Nothing array omits the wrapper, while an empty array writes an empty wrapper. With
    ''' IsNullable false, Nothing entries are skipped rather than written as nil elements.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("revrecentry", IsNullable:=false)>  _
    Public Property revrecentries() As revrecentry()
        Get
            ' Returns the stored array itself, not a copy, so changing an element of the returned
            ' array changes what this instance will serialize.
            Return Me.revrecentriesField
        End Get
        Set
            Me.revrecentriesField = value
        End Set
    End Property
End Class

''' <summary>
''' Root element record_cctransaction: five single elements, from chargecardid to description, then
''' a ccpayitems wrapper holding the line items.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class record_cctransaction
    
    Private chargecardidField As chargecardid
    
    Private paymentdateField As paymentdate
    
    Private referencenoField As referenceno
    
    Private payeeField As payee
    
    Private descriptionField As description
    
    ''' <summary>
    ''' Each entry is a ccpayitem, written as a &lt;ccpayitem&gt; child of &lt;ccpayitems&gt;. For
    ''' example, two entries yield two children in array order.
    ''' </summary>
    Private ccpayitemsField() As ccpayitem
    
    Public Property chargecardid() As chargecardid
        Get
            Return Me.chargecardidField
        End Get
        Set
            Me.chargecardidField = value
        End Set
    End Property
    
    Public Property paymentdate() As paymentdate
        Get
            Return Me.paymentdateField
        End Get
        Set
            Me.paymentdateField = value
        End Set
    End Property
    
    Public Property referenceno() As referenceno
        Get
            Return Me.referencenoField
        End Get
        Set
            Me.referencenoField = value
        End Set
    End Property
    
    Public Property payee() As payee
        Get
            Return Me.payeeField
        End Get
        Set
            Me.payeeField = value
        End Set
    End Property
    
    Public Property description() As description
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Same wrapper rules as revrecentries: Nothing omits &lt;ccpayitems&gt;, an empty array writes
    ''' it empty, and Nothing entries are skipped.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("ccpayitem", IsNullable:=false)>  _
    Public Property ccpayitems() As ccpayitem()
        Get
            Return Me.ccpayitemsField
        End Get
        Set
            Me.ccpayitemsField = value
        End Set
    End Property
End Class

''' <summary>
''' Also carries an XmlRoot, so it can serialize alone as &lt;ccpayitem&gt;. Inside
''' record_cctransaction it appears instead under the element name given by the XmlArrayItem on
''' ccpayitems.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class ccpayitem
    
    ''' <summary>
    ''' Holds either an accountlabel or a glaccountno instance; it is written first, before
    ''' description.
    ''' </summary>
    Private itemField As Object
    
    Private descriptionField As description
    
    Private paymentamountField As paymentamount
    
    Private departmentidField As departmentid
    
    Private locationidField As locationid
    
    ''' <summary>
    ''' The runtime type chooses between &lt;accountlabel&gt; and &lt;glaccountno&gt;. Any other
    ''' type makes serialization throw. Nothing writes neither element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("accountlabel",GetType(accountlabel)),  _
     System.Xml.Serialization.XmlElementAttribute("glaccountno",GetType(glaccountno))>  _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Plain element properties follow Item in this order: description, paymentamount,
    ''' departmentid, locationid.
    ''' </summary>
    Public Property description() As description
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property
    
    Public Property paymentamount() As paymentamount
        Get
            Return Me.paymentamountField
        End Get
        Set
            Me.paymentamountField = value
        End Set
    End Property
    
    Public Property departmentid() As departmentid
        Get
            Return Me.departmentidField
        End Get
        Set
            Me.departmentidField = value
        End Set
    End Property
    
    Public Property locationid() As locationid
        Get
            Return Me.locationidField
        End Get
        Set
            Me.locationidField = value
        End Set
    End Property
End Class

''' <summary>
''' Root element record_otherreceipt: four single elements, then a run of choice elements from
''' Items, then refid, description and a receiptitems wrapper.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class record_otherreceipt
    
    Private paymentdateField As paymentdate
    
    Private payeeField As payee
    
    Private receiveddateField As receiveddate
    
    Private paymentmethodField As paymentmethod
    
    ''' <summary>
    ''' Object array rather than a single Object, so any number of the choice elements can appear
    ''' together.
    ''' </summary>
    Private itemsField() As Object
    
    Private refidField As refid
    
    Private descriptionField As description
    
    ''' <summary>
    ''' Serialized as a &lt;receiptitems&gt; wrapper containing one &lt;lineitem&gt; child per
    ''' entry.
    ''' </summary>
    Private receiptitemsField() As lineitem
    
    Public Property paymentdate() As paymentdate
        Get
            Return Me.paymentdateField
        End Get
        Set
            Me.paymentdateField = value
        End Set
    End Property
    
    Public Property payee() As payee
        Get
            Return Me.payeeField
        End Get
        Set
            Me.payeeField = value
        End Set
    End Property
    
    Public Property receiveddate() As receiveddate
        Get
            Return Me.receiveddateField
        End Get
        Set
            Me.receiveddateField = value
        End Set
    End Property
    
    Public Property paymentmethod() As paymentmethod
        Get
            Return Me.paymentmethodField
        End Get
        Set
            Me.paymentmethodField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Each array entry is written as bankaccountid, depositdate or undepglaccountno according to
    ''' its runtime type, in array order and with no wrapper element. Nothing here limits how often
    ''' each type appears, so an array of two depositdate objects writes two &lt;depositdate&gt;
    ''' elements. Deserializing collects these elements, in document order, into one array.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("bankaccountid",GetType(bankaccountid)),  _
     System.Xml.Serialization.XmlElementAttribute("depositdate",GetType(depositdate)),  _
     System.Xml.Serialization.XmlElementAttribute("undepglaccountno",GetType(undepglaccountno))>  _
    Public Property Items() As Object()
        Get
            ' Callers must check each entry's type with TypeOf before casting, since the array's
            ' static type is Object().
            Return Me.itemsField
        End Get
        Set
            Me.itemsField = value
        End Set
    End Property
    
    Public Property refid() As refid
        Get
            Return Me.refidField
        End Get
        Set
            Me.refidField = value
        End Set
    End Property
    
    Public Property description() As description
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The element name lineitem comes from XmlArrayItem, not from the property name receiptitems,
    ''' which names only the wrapper.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("lineitem", IsNullable:=false)>  _
    Public Property receiptitems() As lineitem()
        Get
            Return Me.receiptitemsField
        End Get
        Set
            Me.receiptitemsField = value
        End Set
    End Property
End Class

''' <summary>
''' Root element record_deposit: bankaccountid, depositdate and depositid, then one choice element
''' from Item, then description.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class record_deposit
    
    Private bankaccountidField As bankaccountid
    
    Private depositdateField As depositdate
    
    Private depositidField As depositid
    
    ''' <summary>
    ''' Holds either a receiptkeys or a receipts instance, written in place under that element name.
    ''' </summary>
    Private itemField As Object
    
    Private descriptionField As description
    
    Public Property bankaccountid() As bankaccountid
        Get
            Return Me.bankaccountidField
        End Get
        Set
            Me.bankaccountidField = value
        End Set
    End Property
    
    Public Property depositdate() As depositdate
        Get
            Return Me.depositdateField
        End Get
        Set
            Me.depositdateField = value
        End Set
    End Property
    
    Public Property depositid() As depositid
        Get
            Return Me.depositidField
        End Get
        Set
            Me.depositidField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The runtime type decides whether &lt;receiptkeys&gt; or &lt;receipts&gt; is written. Both
    ''' cannot be sent at once, because the property holds a single Object. Any other type makes
    ''' serialization throw.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("receiptkeys",GetType(receiptkeys)),  _
     System.Xml.Serialization.XmlElementAttribute("receipts",GetType(receipts))>  _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
        End Set
    End Property
    
    Public Property description() As description
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property
End Class

''' <summary>
''' Root element create_checkingaccount with many single elements and two independent choice slots,
''' Item and Item1, which sit between glaccountno and departmentid.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class create_checkingaccount
    
    Private bankaccountidField As bankaccountid
    
    Private bankaccountnoField As bankaccountno
    
    Private locationidField As locationid
    
    Private banknameField As bankname
    
    Private routingnoField As routingno
    
    Private branchidField As branchid
    
    Private phoneField As phone
    
    Private currencyField As currency
    
    Private mailaddressField As mailaddress
    
    Private statusField As status
    
    Private disableietField As disableiet
    
    Private financialdataField As financialdata
    
    Private glaccountnoField As glaccountno
    
    ''' <summary>
    ''' First choice slot: a servicechargeaccountlabel or a servicechargeglaccount instance.
    ''' </summary>
    Private itemField As Object
    
    ''' <summary>
    ''' Second, independent choice slot: an interestearnedaccountlabel or an interestearnedglaccount
    ''' instance. The suffix 1 only keeps the property names distinct.
    ''' </summary>
    Private item1Field As Object
    
    Private departmentidField As departmentid
    
    Private checkinfocontactField As checkinfocontact
    
    Private checklayoutField As checklayout
    
    Private nextcheckField As nextcheck
    
    ''' <summary>
    ''' All properties down to glaccountno are plain elements, written in this order and each
    ''' omitted when Nothing.
    ''' </summary>
    Public Property bankaccountid() As bankaccountid
        Get
            Return Me.bankaccountidField
        End Get
        Set
            Me.bankaccountidField = value
        End Set
    End Property
    
    Public Property bankaccountno() As bankaccountno
        Get
            Return Me.bankaccountnoField
        End Get
        Set
            Me.bankaccountnoField = value
        End Set
    End Property
    
    Public Property locationid() As locationid
        Get
            Return Me.locationidField
        End Get
        Set
            Me.locationidField = value
        End Set
    End Property
    
    Public Property bankname() As bankname
        Get
            Return Me.banknameField
        End Get
        Set
            Me.banknameField = value
        End Set
    End Property
    
    Public Property routingno() As routingno
        Get
            Return Me.routingnoField
        End Get
        Set
            Me.routingnoField = value
        End Set
    End Property
    
    Public Property branchid() As branchid
        Get
            Return Me.branchidField
        End Get
        Set
            Me.branchidField = value
        End Set
    End Property
    
    Public Property phone() As phone
        Get
            Return Me.phoneField
        End Get
        Set
            Me.phoneField = value
        End Set
    End Property
    
    Public Property currency() As currency
        Get
            Return Me.currencyField
        End Get
        Set
            Me.currencyField = value
        End Set
    End Property
    
    Public Property mailaddress() As mailaddress
        Get
            Return Me.mailaddressField
        End Get
        Set
            Me.mailaddressField = value
        End Set
    End Property
    
    Public Property status() As status
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
    
    Public Property disableiet() As disableiet
        Get
            Return Me.disableietField
        End Get
        Set
            Me.disableietField = value
        End Set
    End Property
    
    Public Property financialdata() As financialdata
        Get
            Return Me.financialdataField
        End Get
        Set
            Me.financialdataField = value
        End Set
    End Property
    
    Public Property glaccountno() As glaccountno
        Get
            Return Me.glaccountnoField
        End Get
        Set
            Me.glaccountnoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The runtime type selects the element name. Setting Item to an interestearned object instead
    ''' makes serialization throw, because only the two service charge types are mapped here.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("servicechargeaccountlabel",GetType(servicechargeaccountlabel)),  _
     System.Xml.Serialization.XmlElementAttribute("servicechargeglaccount",GetType(servicechargeglaccount))>  _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Mapped separately from Item, so both slots can be filled at once. For example, a
    ''' servicechargeglaccount in Item and an interestearnedaccountlabel in Item1 write both
    ''' elements, Item's first.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("interestearnedaccountlabel",GetType(interestearnedaccountlabel)),  _
     System.Xml.Serialization.XmlElementAttribute("interestearnedglaccount",GetType(interestearnedglaccount))>  _
    Public Property Item1() As Object
        Get
            Return Me.item1Field
        End Get
        Set
            Me.item1Field = value
        End Set
    End Property
    
    ''' <summary>
    ''' The remaining elements follow in this order: departmentid, checkinfocontact, checklayout,
    ''' nextcheck.
    ''' </summary>
    Public Property departmentid() As departmentid
        Get
            Return Me.departmentidField
        End Get
        Set
            Me.departmentidField = value
        End Set
    End Property
    
    Public Property checkinfocontact() As checkinfocontact
        Get
            Return Me.checkinfocontactField
        End Get
        Set
            Me.checkinfocontactField = value
        End Set
    End Property
    
    Public Property checklayout() As checklayout
        Get
            Return Me.checklayoutField
        End Get
        Set
            Me.checklayoutField = value
        End Set
    End Property
    
    Public Property nextcheck() As nextcheck
        Get
            Return Me.nextcheckField
        End Get
        Set
            Me.nextcheckField = value
        End Set
    End Property
End Class
End Namespace
