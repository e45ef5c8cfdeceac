' Defines the XML request shapes that XmlSerializer writes as create, delete and update commands
' for sales, recurring sales, purchase and inventory transactions, and as queries for sales and
' item totals. Each class maps to one element in a shared XML namespace and can serve as the root
' of a serialized document. A caller builds the object graph top down: create_sotransaction owns
' sotransitem lines, which may carry a fulfillmentstatus that may in turn hold kitstatus entries;
' create_recursotransaction owns recursotransitem lines; update_ictransaction mixes ictransitem
' and updateictransitem lines. No member does anything beyond storing a value, so every rule comes
' from the serialization attributes. Unset references drop their elements, attributes equal to a
' declared default are left out, and each Items array must be filled together with its
' ItemsElementName array, index for index.
Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace API21
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
Partial Public Class create_sotransaction

    ''' <summary>
    ''' Because of XmlRoot, a create_sotransaction can be handed straight to an XmlSerializer as the
    ''' document element. Every String member is written as element text exactly as stored, with no
    ''' parsing or formatting. A Nothing value leaves the element out entirely, while an empty
    ''' string still produces an empty element. Elements follow the order in which the properties
    ''' are declared, so moving a property changes the order of the output.
    ''' </summary>
    Private transactiontypeField As String

    ''' <summary>
    ''' datecreated, dateposted, origdocdate and datedue are typed with their own classes rather
    ''' than Date, so their element content comes from those classes; each left as Nothing is
    ''' omitted on its own.
    ''' </summary>
    Private datecreatedField As datecreated

    Private datepostedField As dateposted

    Private createdfromField As String

    Private customeridField As String

    Private documentnoField As String

    Private origdocdateField As origdocdate

    Private referencenoField As String

    Private termnameField As String

    Private datedueField As datedue

    Private messageField As String

    Private shippingmethodField As String

    ''' <summary>
    ''' shipto and billto are nested objects, each written as a child element whose inner content is
    ''' produced by its own class; Nothing omits the whole child.
    ''' </summary>
    Private shiptoField As shipto

    Private billtoField As billto

    Private supdocidField As String

    Private externalidField As String

    ''' <summary>
    ''' basecurr and currency are independent strings written just before the exchange-rate choice
    ''' group; the class neither compares them nor requires that group when they differ.
    ''' </summary>
    Private basecurrField As String

    Private currencyField As String

    ''' <summary>
    ''' Backs the exchange-rate choice group; its entries are String or exchratedate instances, and
    ''' its length must equal that of itemsElementNameField because the serializer pairs the two
    ''' arrays by index.
    ''' </summary>
    Private itemsField() As Object

    ''' <summary>
    ''' Parallel tag array for itemsField: entry i names the element under which itemsField(i) is
    ''' written.
    ''' </summary>
    Private itemsElementNameField() As ItemsChoiceType6

    Private vsoepricelistField As String

    Private customfieldsField() As customfield

    Private stateField As String

    ''' <summary>
    ''' Line array; each entry is serialized in turn, and a Nothing entry inside it is skipped
    ''' rather than written as a nil element because the item attribute has IsNullable set to False.
    ''' </summary>
    Private sotransitemsField() As sotransitem

    Private subtotalsField() As subtotal

    Public Property transactiontype() As String
        Get
            Return Me.transactiontypeField
        End Get
        Set(ByVal value As String)
            Me.transactiontypeField = value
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

    Public Property createdfrom() As String
        Get
            Return Me.createdfromField
        End Get
        Set(ByVal value As String)
            Me.createdfromField = value
        End Set
    End Property

    Public Property customerid() As String
        Get
            Return Me.customeridField
        End Get
        Set(ByVal value As String)
            Me.customeridField = value
        End Set
    End Property

    Public Property documentno() As String
        Get
            Return Me.documentnoField
        End Get
        Set(ByVal value As String)
            Me.documentnoField = value
        End Set
    End Property

    Public Property origdocdate() As origdocdate
        Get
            Return Me.origdocdateField
        End Get
        Set(ByVal value As origdocdate)
            Me.origdocdateField = value
        End Set
    End Property

    Public Property referenceno() As String
        Get
            Return Me.referencenoField
        End Get
        Set(ByVal value As String)
            Me.referencenoField = value
        End Set
    End Property

    Public Property termname() As String
        Get
            Return Me.termnameField
        End Get
        Set(ByVal value As String)
            Me.termnameField = value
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

    Public Property message() As String
        Get
            Return Me.messageField
        End Get
        Set(ByVal value As String)
            Me.messageField = value
        End Set
    End Property

    Public Property shippingmethod() As String
        Get
            Return Me.shippingmethodField
        End Get
        Set(ByVal value As String)
            Me.shippingmethodField = value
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

    Public Property billto() As billto
        Get
            Return Me.billtoField
        End Get
        Set(ByVal value As billto)
            Me.billtoField = value
        End Set
    End Property

    Public Property supdocid() As String
        Get
            Return Me.supdocidField
        End Get
        Set(ByVal value As String)
            Me.supdocidField = value
        End Set
    End Property

    Public Property externalid() As String
        Get
            Return Me.externalidField
        End Get
        Set(ByVal value As String)
            Me.externalidField = value
        End Set
    End Property

    Public Property basecurr() As String
        Get
            Return Me.basecurrField
        End Get
        Set(ByVal value As String)
            Me.basecurrField = value
        End Set
    End Property

    Public Property currency() As String
        Get
            Return Me.currencyField
        End Get
        Set(ByVal value As String)
            Me.currencyField = value
        End Set
    End Property

    ''' <summary>
    ''' Three element names map to only two runtime types, and exchrate and exchratetype are both
    ''' String, so an entry's type cannot tell the serializer which name to use; XmlChoiceIdentifier
    ''' makes it read the name from ItemsElementName instead. For example, Items = {a String, an
    ''' exchratedate} with ItemsElementName = {exchrate, exchratedate} writes an exchrate element,
    ''' then an exchratedate element. A tag whose element type does not match its entry, or a tag
    ''' array shorter than Items, makes serialization fail with an InvalidOperationException.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("exchrate", GetType(String)),
     System.Xml.Serialization.XmlElementAttribute("exchratedate", GetType(exchratedate)),
     System.Xml.Serialization.XmlElementAttribute("exchratetype", GetType(String)),
     System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemsElementName")>
    Public Property Items() As Object()
        Get
            Return Me.itemsField
        End Get
        Set(ByVal value As Object())
            ' Stores the caller's array reference itself, so changing an entry after assignment
            ' changes what is written; Items and ItemsElementName only have to agree when
            ' serialization runs, not at assignment.
            Me.itemsField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this array out of the output; it only steers the element names used for
    ''' Items. Assign it whenever Items is assigned, with the same length and order. When XML is
    ''' read back, the serializer fills it alongside Items.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("ItemsElementName"),
     System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property ItemsElementName() As ItemsChoiceType6()
        Get
            Return Me.itemsElementNameField
        End Get
        Set(ByVal value As ItemsChoiceType6())
            Me.itemsElementNameField = value
        End Set
    End Property

    Public Property vsoepricelist() As String
        Get
            Return Me.vsoepricelistField
        End Get
        Set(ByVal value As String)
            Me.vsoepricelistField = value
        End Set
    End Property

    ''' <summary>
    ''' Written as a customfields wrapper element with one customfield child per entry. A Nothing
    ''' array omits the wrapper, while an empty array still writes an empty wrapper element.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>
    Public Property customfields() As customfield()
        Get
            Return Me.customfieldsField
        End Get
        Set(ByVal value As customfield())
            Me.customfieldsField = value
        End Set
    End Property

    Public Property state() As String
        Get
            Return Me.stateField
        End Get
        Set(ByVal value As String)
            Me.stateField = value
        End Set
    End Property

    ''' <summary>
    ''' Each entry becomes a sotransitem child of a sotransitems wrapper, in array order, so the
    ''' lines appear in the document in the same order as the array.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("sotransitem", IsNullable:=False)>
    Public Property sotransitems() As sotransitem()
        Get
            Return Me.sotransitemsField
        End Get
        Set(ByVal value As sotransitem())
            Me.sotransitemsField = value
        End Set
    End Property

    ''' <summary>
    ''' Same wrapper rule as sotransitems: a subtotals parent with one subtotal child per
    ''' non-Nothing entry.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("subtotal", IsNullable:=False)>
    Public Property subtotals() As subtotal()
        Get
            Return Me.subtotalsField
        End Get
        Set(ByVal value As subtotal())
            Me.subtotalsField = value
        End Set
    End Property

End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
Partial Public Class sotransitem

    ''' <summary>
    ''' Line members follow the same rule as the header: strings pass through unchanged and Nothing
    ''' drops the element. Numeric-looking values such as quantity, price and discountpercent are
    ''' strings as well, so the caller chooses their text form; for example, a price formatted under
    ''' a culture with a comma decimal separator is sent with the comma.
    ''' </summary>
    Private bundlenumberField As String

    Private itemidField As String

    Private itemdescField As String

    ''' <summary>
    ''' taxable is text, not Boolean, so whatever spelling the caller stores is sent as is; this
    ''' class imposes none.
    ''' </summary>
    Private taxableField As String

    Private warehouseidField As String

    Private quantityField As String

    Private unitField As String

    Private discountpercentField As String

    Private priceField As String

    Private discsurchargememoField As String

    Private locationidField As String

    Private departmentidField As String

    Private memoField As String

    Private itemdetailsField() As itemdetail

    Private customfieldsField() As customfield

    Private revrectemplateField As String

    ''' <summary>
    ''' revrecstartdate and revrecenddate are separate types written under their own element names;
    ''' either can be left Nothing without affecting the other.
    ''' </summary>
    Private revrecstartdateField As revrecstartdate

    Private revrecenddateField As revrecenddate

    Private renewalmacroField As String

    ''' <summary>
    ''' projectid, customerid, vendorid, employeeid and classid are independent optional strings.
    ''' Nothing links this line-level customerid to the header's customerid, so the two may differ
    ''' in the output.
    ''' </summary>
    Private projectidField As String

    Private customeridField As String

    Private vendoridField As String

    Private employeeidField As String

    Private classidField As String

    ''' <summary>
    ''' Nested object written as a fulfillmentstatus child holding its own Items choice group;
    ''' Nothing omits the whole group.
    ''' </summary>
    Private fulfillmentstatusField As fulfillmentstatus

    Private tasknoField As String

    Private billingtemplateField As String

    Public Property bundlenumber() As String
        Get
            Return Me.bundlenumberField
        End Get
        Set(ByVal value As String)
            Me.bundlenumberField = value
        End Set
    End Property

    Public Property itemid() As String
        Get
            Return Me.itemidField
        End Get
        Set(ByVal value As String)
            Me.itemidField = value
        End Set
    End Property

    Public Property itemdesc() As String
        Get
            Return Me.itemdescField
        End Get
        Set(ByVal value As String)
            Me.itemdescField = value
        End Set
    End Property

    Public Property taxable() As String
        Get
            Return Me.taxableField
        End Get
        Set(ByVal value As String)
            Me.taxableField = value
        End Set
    End Property

    Public Property warehouseid() As String
        Get
            Return Me.warehouseidField
        End Get
        Set(ByVal value As String)
            Me.warehouseidField = value
        End Set
    End Property

    Public Property quantity() As String
        Get
            Return Me.quantityField
        End Get
        Set(ByVal value As String)
            Me.quantityField = value
        End Set
    End Property

    Public Property unit() As String
        Get
            Return Me.unitField
        End Get
        Set(ByVal value As String)
            Me.unitField = value
        End Set
    End Property

    Public Property discountpercent() As String
        Get
            Return Me.discountpercentField
        End Get
        Set(ByVal value As String)
            Me.discountpercentField = value
        End Set
    End Property

    Public Property price() As String
        Get
            Return Me.priceField
        End Get
        Set(ByVal value As String)
            Me.priceField = value
        End Set
    End Property

    Public Property discsurchargememo() As String
        Get
            Return Me.discsurchargememoField
        End Get
        Set(ByVal value As String)
            Me.discsurchargememoField = value
        End Set
    End Property

    Public Property locationid() As String
        Get
            Return Me.locationidField
        End Get
        Set(ByVal value As String)
            Me.locationidField = value
        End Set
    End Property

    Public Property departmentid() As String
        Get
            Return Me.departmentidField
        End Get
        Set(ByVal value As String)
            Me.departmentidField = value
        End Set
    End Property

    Public Property memo() As String
        Get
            Return Me.memoField
        End Get
        Set(ByVal value As String)
            Me.memoField = value
        End Set
    End Property

    ''' <summary>
    ''' itemdetails becomes a wrapper with one itemdetail child per entry, in array order; Nothing
    ''' omits the wrapper.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("itemdetail", IsNullable:=False)>
    Public Property itemdetails() As itemdetail()
        Get
            Return Me.itemdetailsField
        End Get
        Set(ByVal value As itemdetail())
            Me.itemdetailsField = value
        End Set
    End Property

    ''' <summary>
    ''' Line-level custom fields, kept apart from the header's customfields array; each array is
    ''' serialized under its own parent element.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>
    Public Property customfields() As customfield()
        Get
            Return Me.customfieldsField
        End Get
        Set(ByVal value As customfield())
            Me.customfieldsField = value
        End Set
    End Property

    Public Property revrectemplate() As String
        Get
            Return Me.revrectemplateField
        End Get
        Set(ByVal value As String)
            Me.revrectemplateField = value
        End Set
    End Property

    Public Property revrecstartdate() As revrecstartdate
        Get
            Return Me.revrecstartdateField
        End Get
        Set(ByVal value As revrecstartdate)
            Me.revrecstartdateField = value
        End Set
    End Property

    Public Property revrecenddate() As revrecenddate
        Get
            Return Me.revrecenddateField
        End Get
        Set(ByVal value As revrecenddate)
            Me.revrecenddateField = value
        End Set
    End Property

    Public Property renewalmacro() As String
        Get
            Return Me.renewalmacroField
        End Get
        Set(ByVal value As String)
            Me.renewalmacroField = value
        End Set
    End Property

    Public Property projectid() As String
        Get
            Return Me.projectidField
        End Get
        Set(ByVal value As String)
            Me.projectidField = value
        End Set
    End Property

    Public Property customerid() As String
        Get
            Return Me.customeridField
        End Get
        Set(ByVal value As String)
            Me.customeridField = value
        End Set
    End Property

    Public Property vendorid() As String
        Get
            Return Me.vendoridField
        End Get
        Set(ByVal value As String)
            Me.vendoridField = value
        End Set
    End Property

    Public Property employeeid() As String
        Get
            Return Me.employeeidField
        End Get
        Set(ByVal value As String)
            Me.employeeidField = value
        End Set
    End Property

    Public Property classid() As String
        Get
            Return Me.classidField
        End Get
        Set(ByVal value As String)
            Me.classidField = value
        End Set
    End Property

    Public Property fulfillmentstatus() As fulfillmentstatus
        Get
            Return Me.fulfillmentstatusField
        End Get
        Set(ByVal value As fulfillmentstatus)
            Me.fulfillmentstatusField = value
        End Set
    End Property

    Public Property taskno() As String
        Get
            Return Me.tasknoField
        End Get
        Set(ByVal value As String)
            Me.tasknoField = value
        End Set
    End Property

    Public Property billingtemplate() As String
        Get
            Return Me.billingtemplateField
        End Get
        Set(ByVal value As String)
            Me.billingtemplateField = value
        End Set
    End Property

End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
Partial Public Class fulfillmentstatus

    ''' <summary>
    ''' Holds a mix of String, deliverydate and kitstatus entries; its length must match
    ''' itemsElementNameField, index for index.
    ''' </summary>
    Private itemsField() As Object

    ''' <summary>
    ''' Tags each Items entry with the element name it is written under.
    ''' </summary>
    Private itemsElementNameField() As ItemsChoiceType7

    ''' <summary>
    ''' Four names map onto three types, and deferralstatus and deliverystatus share String, so only
    ''' the ItemsElementName tag tells them apart. For example, Items = {a String, a kitstatus} with
    ''' ItemsElementName = {deliverystatus, kitstatus} writes a deliverystatus element with that
    ''' text, then a kitstatus element. The serializer does not limit repeats, so two kitstatus
    ''' entries write two kitstatus elements.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("deferralstatus", GetType(String)),
     System.Xml.Serialization.XmlElementAttribute("deliverydate", GetType(deliverydate)),
     System.Xml.Serialization.XmlElementAttribute("deliverystatus", GetType(String)),
     System.Xml.Serialization.XmlElementAttribute("kitstatus", GetType(kitstatus)),
     System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemsElementName")>
    Public Property Items() As Object()
        Get
            Return Me.itemsField
        End Get
        Set(ByVal value As Object())
            ' Stores the caller's array; ItemsElementName must have the same length by the time
            ' serialization runs.
            Me.itemsField = value
        End Set
    End Property

    ''' <summary>
    ''' Never written itself; it only drives naming for Items and is filled again during
    ''' deserialization.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("ItemsElementName"),
     System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property ItemsElementName() As ItemsChoiceType7()
        Get
            Return Me.itemsElementNameField
        End Get
        Set(ByVal value As ItemsChoiceType7())
            Me.itemsElementNameField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
Partial Public Class kitstatus

    ''' <summary>
    ''' Here line_num is a child element, because it has no XmlAttribute marking, unlike line_num on
    ''' updateictransitem.
    ''' </summary>
    Private line_numField As String

    Private invoicepriceField As String

    Private deliverystatusField As String

    ''' <summary>
    ''' Shares the deliverydate type with the deliverydate choice in fulfillmentstatus; Nothing
    ''' omits the element.
    ''' </summary>
    Private deliverydateField As deliverydate

    Private deferralstatusField As String

    Public Property line_num() As String
        Get
            Return Me.line_numField
        End Get
        Set(ByVal value As String)
            Me.line_numField = value
        End Set
    End Property

    Public Property invoiceprice() As String
        Get
            Return Me.invoicepriceField
        End Get
        Set(ByVal value As String)
            Me.invoicepriceField = value
        End Set
    End Property

    Public Property deliverystatus() As String
        Get
            Return Me.deliverystatusField
        End Get
        Set(ByVal value As String)
            Me.deliverystatusField = value
        End Set
    End Property

    Public Property deliverydate() As deliverydate
        Get
            Return Me.deliverydateField
        End Get
        Set(ByVal value As deliverydate)
            Me.deliverydateField = value
        End Set
    End Property

    Public Property deferralstatus() As String
        Get
            Return Me.deferralstatusField
        End Get
        Set(ByVal value As String)
            Me.deferralstatusField = value
        End Set
    End Property

End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
Partial Public Class create_recursotransaction
    ''' <summary>
    ''' Unlike create_sotransaction, exchratetype is a plain element here rather than part of an
    ''' Items choice group, and there is no exchrate or exchratedate at all. The members from
    ''' startdate through docstatus have no counterpart in create_sotransaction. The same rules
    ''' apply: strings are sent verbatim and Nothing omits the element.
    ''' </summary>
    Private transactiontypeField As String
    Private customeridField As String
    Private referencenoField As String
    Private termnameField As String
    Private messageField As String
    Private contractidField As String
    Private contractdescField As String
    Private shippingmethodField As String
    Private shiptoField As shipto
    Private billtoField As billto
    Private externalidField As String
    Private basecurrField As String
    Private currencyField As String
    Private exchratetypeField As String
    Private customfieldsField() As customfield
    ''' <summary>
    ''' Lines are recursotransitem objects, not sotransitem, so bundlenumber, taxable,
    ''' discountpercent and fulfillmentstatus are not available on these lines.
    ''' </summary>
    Private recursotransitemsField() As recursotransitem
    Private subtotalsField() As subtotal
    ''' <summary>
    ''' startdate and ending are typed objects whose content comes from their own classes; each left
    ''' as Nothing is omitted.
    ''' </summary>
    Private startdateField As startdate
    Private endingField As ending
    ''' <summary>
    ''' modenew, interval, eom, status and docstatus are free text. Nothing in this class limits
    ''' them to particular values, so whatever text is stored is sent.
    ''' </summary>
    Private modenewField As String
    Private intervalField As String
    Private eomField As String
    Private statusField As String
    Private docstatusField As String

    Public Property transactiontype() As String
        Get
            Return Me.transactiontypeField
        End Get
        Set(ByVal value As String)
            Me.transactiontypeField = value
        End Set
    End Property

    Public Property customerid() As String
        Get
            Return Me.customeridField
        End Get
        Set(ByVal value As String)
            Me.customeridField = value
        End Set
    End Property

    Public Property referenceno() As String
        Get
            Return Me.referencenoField
        End Get
        Set(ByVal value As String)
            Me.referencenoField = value
        End Set
    End Property

    Public Property termname() As String
        Get
            Return Me.termnameField
        End Get
        Set(ByVal value As String)
            Me.termnameField = value
        End Set
    End Property

    Public Property message() As String
        Get
            Return Me.messageField
        End Get
        Set(ByVal value As String)
            Me.messageField = value
        End Set
    End Property

    Public Property contractid() As String
        Get
            Return Me.contractidField
        End Get
        Set(ByVal value As String)
            Me.contractidField = value
        End Set
    End Property

    Public Property contractdesc() As String
        Get
            Return Me.contractdescField
        End Get
        Set(ByVal value As String)
            Me.contractdescField = value
        End Set
    End Property

    Public Property shippingmethod() As String
        Get
            Return Me.shippingmethodField
        End Get
        Set(ByVal value As String)
            Me.shippingmethodField = value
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

    Public Property billto() As billto
        Get
            Return Me.billtoField
        End Get
        Set(ByVal value As billto)
            Me.billtoField = value
        End Set
    End Property

    Public Property externalid() As String
        Get
            Return Me.externalidField
        End Get
        Set(ByVal value As String)
            Me.externalidField = value
        End Set
    End Property

    Public Property basecurr() As String
        Get
            Return Me.basecurrField
        End Get
        Set(ByVal value As String)
            Me.basecurrField = value
        End Set
    End Property

    Public Property currency() As String
        Get
            Return Me.currencyField
        End Get
        Set(ByVal value As String)
            Me.currencyField = value
        End Set
    End Property

    Public Property exchratetype() As String
        Get
            Return Me.exchratetypeField
        End Get
        Set(ByVal value As String)
            Me.exchratetypeField = value
        End Set
    End Property

    ''' <summary>
    ''' Same wrapper rule as the sales header: a customfields parent with customfield children,
    ''' omitted when the array is Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>
    Public Property customfields() As customfield()
        Get
            Return Me.customfieldsField
        End Get
        Set(ByVal value As customfield())
            Me.customfieldsField = value
        End Set
    End Property

    ''' <summary>
    ''' The recursotransitems wrapper holds one recursotransitem per entry, in array order; an empty
    ''' array still emits the empty wrapper.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("recursotransitem", IsNullable:=False)>
    Public Property recursotransitems() As recursotransitem()
        Get
            Return Me.recursotransitemsField
        End Get
        Set(ByVal value As recursotransitem())
            Me.recursotransitemsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlArrayItemAttribute("subtotal", IsNullable:=False)>
    Public Property subtotals() As subtotal()
        Get
            Return Me.subtotalsField
        End Get
        Set(ByVal value As subtotal())
            Me.subtotalsField = value
        End Set
    End Property

    Public Property startdate() As startdate
        Get
            Return Me.startdateField
        End Get
        Set(ByVal value As startdate)
            Me.startdateField = value
        End Set
    End Property

    Public Property ending() As ending
        Get
            Return Me.endingField
        End Get
        Set(ByVal value As ending)
            Me.endingField = value
        End Set
    End Property

    Public Property modenew() As String
        Get
            Return Me.modenewField
        End Get
        Set(ByVal value As String)
            Me.modenewField = value
        End Set
    End Property

    Public Property interval() As String
        Get
            Return Me.intervalField
        End Get
        Set(ByVal value As String)
            Me.intervalField = value
        End Set
    End Property

    Public Property eom() As String
        Get
            Return Me.eomField
        End Get
        Set(ByVal value As String)
            Me.eomField = value
        End Set
    End Property

    Public Property status() As String
        Get
            Return Me.statusField
        End Get
        Set(ByVal value As String)
            Me.statusField = value
        End Set
    End Property

    Public Property docstatus() As String
        Get
            Return Me.docstatusField
        End Get
        Set(ByVal value As String)
            Me.docstatusField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
Partial Public Class recursotransitem
    ''' <summary>
    ''' Line type for recurring transactions, with the same pass-through string rule as sotransitem.
    ''' It adds a per-line status element and lacks the bundle, tax, discount-percent, fulfillment,
    ''' renewal, task and billing-template members.
    ''' </summary>
    Private itemidField As String
    Private itemdescField As String
    Private warehouseidField As String
    Private quantityField As String
    Private unitField As String
    Private priceField As String
    Private discsurchargememoField As String
    Private locationidField As String
    Private departmentidField As String
    Private memoField As String
    Private itemdetailsField() As itemdetail
    Private customfieldsField() As customfield
    Private revrectemplateField As String
    Private revrecstartdateField As revrecstartdate
    Private revrecenddateField As revrecenddate
    ''' <summary>
    ''' Per-line status, separate from the status on create_recursotransaction; both are written as
    ''' plain text without any check.
    ''' </summary>
    Private statusField As String
    Private projectidField As String
    Private customeridField As String
    Private vendoridField As String
    Private employeeidField As String
    Private classidField As String

    Public Property itemid() As String
        Get
            Return Me.itemidField
        End Get
        Set(ByVal value As String)
            Me.itemidField = value
        End Set
    End Property

    Public Property itemdesc() As String
        Get
            Return Me.itemdescField
        End Get
        Set(ByVal value As String)
            Me.itemdescField = value
        End Set
    End Property

    Public Property warehouseid() As String
        Get
            Return Me.warehouseidField
        End Get
        Set(ByVal value As String)
            Me.warehouseidField = value
        End Set
    End Property

    Public Property quantity() As String
        Get
            Return Me.quantityField
        End Get
        Set(ByVal value As String)
            Me.quantityField = value
        End Set
    End Property

    Public Property unit() As String
        Get
            Return Me.unitField
        End Get
        Set(ByVal value As String)
            Me.unitField = value
        End Set
    End Property

    Public Property price() As String
        Get
            Return Me.priceField
        End Get
        Set(ByVal value As String)
            Me.priceField = value
        End Set
    End Property

    Public Property discsurchargememo() As String
        Get
            Return Me.discsurchargememoField
        End Get
        Set(ByVal value As String)
            Me.discsurchargememoField = value
        End Set
    End Property

    Public Property locationid() As String
        Get
            Return Me.locationidField
        End Get
        Set(ByVal value As String)
            Me.locationidField = value
        End Set
    End Property

    Public Property departmentid() As String
        Get
            Return Me.departmentidField
        End Get
        Set(ByVal value As String)
            Me.departmentidField = value
        End Set
    End Property

    Public Property memo() As String
        Get
            Return Me.memoField
        End Get
        Set(ByVal value As String)
            Me.memoField = value
        End Set
    End Property

    ''' <summary>
    ''' Wrapper with one itemdetail child per entry; Nothing omits the wrapper.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("itemdetail", IsNullable:=False)>
    Public Property itemdetails() As itemdetail()
        Get
            Return Me.itemdetailsField
        End Get
        Set(ByVal value As itemdetail())
            Me.itemdetailsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>
    Public Property customfields() As customfield()
        Get
            Return Me.customfieldsField
        End Get
        Set(ByVal value As customfield())
            Me.customfieldsField = value
        End Set
    End Property

    Public Property revrectemplate() As String
        Get
            Return Me.revrectemplateField
        End Get
        Set(ByVal value As String)
            Me.revrectemplateField = value
        End Set
    End Property

    Public Property revrecstartdate() As revrecstartdate
        Get
            Return Me.revrecstartdateField
        End Get
        Set(ByVal value As revrecstartdate)
            Me.revrecstartdateField = value
        End Set
    End Property

    Public Property revrecenddate() As revrecenddate
        Get
            Return Me.revrecenddateField
        End Get
        Set(ByVal value As revrecenddate)
            Me.revrecenddateField = value
        End Set
    End Property

    Public Property status() As String
        Get
            Return Me.statusField
        End Get
        Set(ByVal value As String)
            Me.statusField = value
        End Set
    End Property

    Public Property projectid() As String
        Get
            Return Me.projectidField
        End Get
        Set(ByVal value As String)
            Me.projectidField = value
        End Set
    End Property

    Public Property customerid() As String
        Get
            Return Me.customeridField
        End Get
        Set(ByVal value As String)
            Me.customeridField = value
        End Set
    End Property

    Public Property vendorid() As String
        Get
            Return Me.vendoridField
        End Get
        Set(ByVal value As String)
            Me.vendoridField = value
        End Set
    End Property

    Public Property employeeid() As String
        Get
            Return Me.employeeidField
        End Get
        Set(ByVal value As String)
            Me.employeeidField = value
        End Set
    End Property

    Public Property classid() As String
        Get
            Return Me.classidField
        End Get
        Set(ByVal value As String)
            Me.classidField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
Partial Public Class delete_recursotransaction
    ''' <summary>
    ''' The key is the only member and becomes an XML attribute rather than a child element, so the
    ''' whole request serializes to one empty element carrying key; a Nothing key drops the
    ''' attribute.
    ''' </summary>
    Private keyField As String

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property key() As String
        Get
            Return Me.keyField
        End Get
        Set(ByVal value As String)
            Me.keyField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
Partial Public Class get_salestotals
    Private customeridField As String
    ''' <summary>
    ''' Mixed array of enddate, String and startdate values. It needs no parallel name array because
    ''' each allowed element has its own runtime type.
    ''' </summary>
    Private itemsField() As Object

    Public Property customerid() As String
        Get
            Return Me.customeridField
        End Get
        Set(ByVal value As String)
            Me.customeridField = value
        End Set
    End Property

    ''' <summary>
    ''' Without a choice identifier, the serializer picks the element name from each entry's type: a
    ''' startdate writes startdate, an enddate writes enddate, and a String writes
    ''' reportingperiodname. For example, {a startdate, an enddate} writes startdate then enddate,
    ''' and a single String writes one reportingperiodname. An entry of any other type makes
    ''' serialization throw an InvalidOperationException.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("enddate", GetType(enddate)),
     System.Xml.Serialization.XmlElementAttribute("reportingperiodname", GetType(String)),
     System.Xml.Serialization.XmlElementAttribute("startdate", GetType(startdate))>
    Public Property Items() As Object()
        Get
            Return Me.itemsField
        End Get
        Set(ByVal value As Object())
            Me.itemsField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
Partial Public Class get_icitemtotals
    ''' <summary>
    ''' Two plain string elements, written as itemid then warehouseid; either can be left Nothing to
    ''' omit it.
    ''' </summary>
    Private itemidField As String
    Private warehouseidField As String

    Public Property itemid() As String
        Get
            Return Me.itemidField
        End Get
        Set(ByVal value As String)
            Me.itemidField = value
        End Set
    End Property

    Public Property warehouseid() As String
        Get
            Return Me.warehouseidField
        End Get
        Set(ByVal value As String)
            Me.warehouseidField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
Partial Public Class delete_sotransaction
    ''' <summary>
    ''' key is written as an XML attribute on the delete_sotransaction element.
    ''' </summary>
    Private keyField As String
    ''' <summary>
    ''' The field initializer starts this at [false], which matches the DefaultValue on external, so
    ''' the external attribute is left out unless a caller sets another value. The brackets are
    ''' needed because False is a Visual Basic keyword and here names an enum member.
    ''' </summary>
    Private externalField As delete_sotransactionExternal = delete_sotransactionExternal.[false]

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property key() As String
        Get
            Return Me.keyField
        End Get
        Set(ByVal value As String)
            Me.keyField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlSerializer compares external with the declared default and writes the attribute only when
    ''' they differ. Changing the starting value without changing this default would make the
    ''' attribute appear in every request.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(), DefaultValue(delete_sotransactionExternal.[false])>
    Public Property external() As delete_sotransactionExternal
        Get
            Return Me.externalField
        End Get
        Set(ByVal value As delete_sotransactionExternal)
            Me.externalField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
Partial Public Class delete_potransaction

    ''' <summary>
    ''' Written as the key attribute; Nothing omits it.
    ''' </summary>
    Private keyField As String

    ''' <summary>
    ''' Given its starting value by the constructor rather than an initializer; the result matches
    ''' the delete_sotransaction case.
    ''' </summary>
    Private externalField As delete_potransactionExternal

    ''' <summary>
    ''' Sets the starting value so a new instance agrees with the DefaultValue on external.
    ''' XmlSerializer also calls this parameterless constructor when reading, so a deserialized
    ''' object keeps [false] when the attribute is absent.
    ''' </summary>
    Public Sub New()
        Me.externalField = delete_potransactionExternal.[false]
    End Sub

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property key() As String
        Get
            Return Me.keyField
        End Get
        Set(ByVal value As String)
            Me.keyField = value
        End Set
    End Property

    ''' <summary>
    ''' The attribute is written only when external differs from [false].
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(), System.ComponentModel.DefaultValueAttribute(delete_potransactionExternal.[false])>
    Public Property external() As delete_potransactionExternal
        Get
            Return Me.externalField
        End Get
        Set(ByVal value As delete_potransactionExternal)
            Me.externalField = value
        End Set
    End Property

End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
Partial Public Class delete_ictransaction

    ''' <summary>
    ''' Written as the key attribute of delete_ictransaction; Nothing omits it.
    ''' </summary>
    Private keyField As String

    Private externalField As delete_ictransactionExternal

    ''' <summary>
    ''' Aligns external with its DefaultValue, both for direct construction and for instances the
    ''' serializer creates while reading.
    ''' </summary>
    Public Sub New()
        Me.externalField = delete_ictransactionExternal.[false]
    End Sub

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property key() As String
        Get
            Return Me.keyField
        End Get
        Set(ByVal value As String)
            Me.keyField = value
        End Set
    End Property

    ''' <summary>
    ''' external is emitted only when its value is something other than [false].
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(), System.ComponentModel.DefaultValueAttribute(delete_ictransactionExternal.[false])>
    Public Property external() As delete_ictransactionExternal
        Get
            Return Me.externalField
        End Get
        Set(ByVal value As delete_ictransactionExternal)
            Me.externalField = value
        End Set
    End Property

End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
Partial Public Class update_ictransaction

    ''' <summary>
    ''' Element members of the update request. Each String or array left Nothing is omitted, so an
    ''' untouched member simply does not appear in the update.
    ''' </summary>
    Private datecreatedField As datecreated

    Private referencenoField As String

    Private messageField As String

    Private externalidField As String

    Private customfieldsField() As customfield

    Private stateField As String

    ''' <summary>
    ''' Typed as Object() so one array can mix ictransitem and updateictransitem entries; the
    ''' runtime type of each entry selects its element name.
    ''' </summary>
    Private updateictransitemsField() As Object

    Private updatesubtotalsField() As updatesubtotal

    ''' <summary>
    ''' key, set_nulls and externalkey are XML attributes on the update_ictransaction element, not
    ''' child elements.
    ''' </summary>
    Private keyField As String

    ''' <summary>
    ''' set_nulls and externalkey both start at [false] from the constructor, matching their
    ''' DefaultValue declarations, so neither attribute appears unless changed.
    ''' </summary>
    Private set_nullsField As update_ictransactionSet_nulls

    Private externalkeyField As update_ictransactionExternalkey

    ''' <summary>
    ''' Runs before any property is set, both when a caller constructs the object and when
    ''' XmlSerializer creates one while reading.
    ''' </summary>
    Public Sub New()
        Me.set_nullsField = update_ictransactionSet_nulls.[false]
        Me.externalkeyField = update_ictransactionExternalkey.[false]
    End Sub

    Public Property datecreated() As datecreated
        Get
            Return Me.datecreatedField
        End Get
        Set(ByVal value As datecreated)
            Me.datecreatedField = value
        End Set
    End Property

    Public Property referenceno() As String
        Get
            Return Me.referencenoField
        End Get
        Set(ByVal value As String)
            Me.referencenoField = value
        End Set
    End Property

    Public Property message() As String
        Get
            Return Me.messageField
        End Get
        Set(ByVal value As String)
            Me.messageField = value
        End Set
    End Property

    Public Property externalid() As String
        Get
            Return Me.externalidField
        End Get
        Set(ByVal value As String)
            Me.externalidField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>
    Public Property customfields() As customfield()
        Get
            Return Me.customfieldsField
        End Get
        Set(ByVal value As customfield())
            Me.customfieldsField = value
        End Set
    End Property

    Public Property state() As String
        Get
            Return Me.stateField
        End Get
        Set(ByVal value As String)
            Me.stateField = value
        End Set
    End Property

    ''' <summary>
    ''' The wrapper element is updateictransitems. An ictransitem entry writes an ictransitem child
    ''' and an updateictransitem entry writes an updateictransitem child, in array order, so {an
    ''' updateictransitem, an ictransitem} yields updateictransitem then ictransitem. Any other type
    ''' in the array, including a subclass not declared here, makes serialization throw.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("ictransitem", GetType(ictransitem), IsNullable:=False),
     System.Xml.Serialization.XmlArrayItemAttribute("updateictransitem", GetType(updateictransitem), IsNullable:=False)>
    Public Property updateictransitems() As Object()
        Get
            Return Me.updateictransitemsField
        End Get
        Set(ByVal value As Object())
            Me.updateictransitemsField = value
        End Set
    End Property

    ''' <summary>
    ''' An updatesubtotals wrapper with one updatesubtotal child per entry; Nothing omits it.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("updatesubtotal", IsNullable:=False)>
    Public Property updatesubtotals() As updatesubtotal()
        Get
            Return Me.updatesubtotalsField
        End Get
        Set(ByVal value As updatesubtotal())
            Me.updatesubtotalsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property key() As String
        Get
            Return Me.keyField
        End Get
        Set(ByVal value As String)
            Me.keyField = value
        End Set
    End Property

    ''' <summary>
    ''' set_nulls is written only when it differs from [false].
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(), System.ComponentModel.DefaultValueAttribute(update_ictransactionSet_nulls.[false])>
    Public Property set_nulls() As update_ictransactionSet_nulls
        Get
            Return Me.set_nullsField
        End Get
        Set(ByVal value As update_ictransactionSet_nulls)
            Me.set_nullsField = value
        End Set
    End Property

    ''' <summary>
    ''' externalkey is written only when it differs from [false].
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(), System.ComponentModel.DefaultValueAttribute(update_ictransactionExternalkey.[false])>
    Public Property externalkey() As update_ictransactionExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set(ByVal value As update_ictransactionExternalkey)
            Me.externalkeyField = value
        End Set
    End Property

End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
Partial Public Class updateictransitem

    ''' <summary>
    ''' Item line used inside the updateictransitems array of update_ictransaction. It carries cost
    ''' rather than price; its strings pass through unchanged, and Nothing drops the element.
    ''' </summary>
    Private itemidField As String

    Private itemdescField As String

    Private warehouseidField As String

    Private quantityField As String

    Private unitField As String

    Private costField As String

    Private locationidField As String

    Private departmentidField As String

    Private itemdetailsField() As itemdetail

    Private customfieldsField() As customfield

    Private projectidField As String

    Private customeridField As String

    Private vendoridField As String

    Private employeeidField As String

    Private classidField As String

    ''' <summary>
    ''' The only member of this class that is written as an XML attribute; all others are child
    ''' elements.
    ''' </summary>
    Private line_numField As String

    Public Property itemid() As String
        Get
            Return Me.itemidField
        End Get
        Set(ByVal value As String)
            Me.itemidField = value
        End Set
    End Property

    Public Property itemdesc() As String
        Get
            Return Me.itemdescField
        End Get
        Set(ByVal value As String)
            Me.itemdescField = value
        End Set
    End Property

    Public Property warehouseid() As String
        Get
            Return Me.warehouseidField
        End Get
        Set(ByVal value As String)
            Me.warehouseidField = value
        End Set
    End Property

    Public Property quantity() As String
        Get
            Return Me.quantityField
        End Get
        Set(ByVal value As String)
            Me.quantityField = value
        End Set
    End Property

    Public Property unit() As String
        Get
            Return Me.unitField
        End Get
        Set(ByVal value As String)
            Me.unitField = value
        End Set
    End Property

    Public Property cost() As String
        Get
            Return Me.costField
        End Get
        Set(ByVal value As String)
            Me.costField = value
        End Set
    End Property

    Public Property locationid() As String
        Get
            Return Me.locationidField
        End Get
        Set(ByVal value As String)
            Me.locationidField = value
        End Set
    End Property

    Public Property departmentid() As String
        Get
            Return Me.departmentidField
        End Get
        Set(ByVal value As String)
            Me.departmentidField = value
        End Set
    End Property

    ''' <summary>
    ''' Wrapper with one itemdetail child per entry, in array order.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("itemdetail", IsNullable:=False)>
    Public Property itemdetails() As itemdetail()
        Get
            Return Me.itemdetailsField
        End Get
        Set(ByVal value As itemdetail())
            Me.itemdetailsField = value
        End Set
    End Property

    ''' <summary>
    ''' Line-level custom fields, serialized under this line's own customfields wrapper.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>
    Public Property customfields() As customfield()
        Get
            Return Me.customfieldsField
        End Get
        Set(ByVal value As customfield())
            Me.customfieldsField = value
        End Set
    End Property

    Public Property projectid() As String
        Get
            Return Me.projectidField
        End Get
        Set(ByVal value As String)
            Me.projectidField = value
        End Set
    End Property

    Public Property customerid() As String
        Get
            Return Me.customeridField
        End Get
        Set(ByVal value As String)
            Me.customeridField = value
        End Set
    End Property

    Public Property vendorid() As String
        Get
            Return Me.vendoridField
        End Get
        Set(ByVal value As String)
            Me.vendoridField = value
        End Set
    End Property

    Public Property employeeid() As String
        Get
            Return Me.employeeidField
        End Get
        Set(ByVal value As String)
            Me.employeeidField = value
        End Set
    End Property

    Public Property classid() As String
        Get
            Return Me.classidField
        End Get
        Set(ByVal value As String)
            Me.classidField = value
        End Set
    End Property

    ''' <summary>
    ''' Because of XmlAttribute, line_num appears as an attribute on the updateictransitem start
    ''' tag, whereas kitstatus writes its line_num as a child element; a Nothing value omits the
    ''' attribute.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property line_num() As String
        Get
            Return Me.line_numField
        End Get
        Set(ByVal value As String)
            Me.line_numField = value
        End Set
    End Property

End Class
End Namespace
