' Defines plain XML-serializable record classes for kit status, recurring transaction items,
' offsets, personal info, line and expense updates, receipts and subtotals. Each public property
' maps to one child element named after the property, written in declaration order, and each
' setter stores the reference it is given with no checks. Callers build a graph of these objects,
' reusing shared nested types such as locationid or customfield across many classes, and hand it
' to XmlSerializer to produce or read the document. Several classes carry a single Object-typed
' Item whose runtime type picks one of two permitted element names. Arrays are wrapped in a
' container element with a fixed item name. Option Strict Off permits late binding and implicit
' conversions on those Object members.
Option Strict Off
Option Explicit On

Imports System.Xml
Imports System.Xml.Serialization

Namespace API30
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Partial Public Class kitstatus
    
    ''' <summary>
    ''' Each private field backs the property of the same name. XmlSerializer works through the
    ''' public properties, while SerializableAttribute lets field-based serializers copy these
    ''' fields directly. The class is Partial, so members added in another declaration of kitstatus
    ''' are serialized as well.
    ''' </summary>
    Private line_numField As line_num
    
    Private invoicepriceField As invoiceprice
    
    Private deliverystatusField As deliverystatus
    
    Private deliverydateField As deliverydate
    
    Private deferralstatusField As deferralstatus
    
    ''' <summary>
    ''' Written as a child element line_num holding the line_num type's content. In updatelineitem
    ''' and updateexpense, line_num is instead a String attribute, so the same name has two
    ''' different XML shapes in this namespace.
    ''' </summary>
    Public Property line_num() As line_num
        Get
            ' DebuggerStepThroughAttribute on the class makes the debugger step over this
            ' accessor, as it does for every accessor in these classes.
            Return Me.line_numField
        End Get
        Set
            ' Stores the reference as given. Assigning Nothing makes the serializer leave out the
            ' line_num element entirely, and on reading, a missing element leaves this as Nothing.
            Me.line_numField = value
        End Set
    End Property
    
    Public Property invoiceprice() As invoiceprice
        Get
            Return Me.invoicepriceField
        End Get
        Set
            Me.invoicepriceField = value
        End Set
    End Property
    
    Public Property deliverystatus() As deliverystatus
        Get
            Return Me.deliverystatusField
        End Get
        Set
            Me.deliverystatusField = value
        End Set
    End Property
    
    Public Property deliverydate() As deliverydate
        Get
            Return Me.deliverydateField
        End Get
        Set
            Me.deliverydateField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Declared last, so its element is the last child of kitstatus. Output order follows
    ''' declaration order here, so moving a property moves its element.
    ''' </summary>
    Public Property deferralstatus() As deferralstatus
        Get
            Return Me.deferralstatusField
        End Get
        Set
            Me.deferralstatusField = value
        End Set
    End Property
    
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Partial Public Class recursotransitem
    
    ''' <summary>
    ''' Field order matches property order, and that order sets the emitted child order, from itemid
    ''' first to classid last.
    ''' </summary>
    Private itemidField As itemid
    
    Private itemdescField As itemdesc
    
    Private warehouseidField As warehouseid
    
    Private quantityField As quantity
    
    Private unitField As unit
    
    Private priceField As price
    
    Private discsurchargememoField As discsurchargememo
    
    Private locationidField As locationid
    
    Private departmentidField As departmentid
    
    Private memoField As memo
    
    ''' <summary>
    ''' Arrays are reference types, so this field holds the caller's array itself. Entries changed
    ''' after assignment still show up when the object is serialized.
    ''' </summary>
    Private itemdetailsField() As itemdetail
    
    Private customfieldsField() As customfield
    
    Private revrectemplateField As revrectemplate
    
    Private revrecstartdateField As revrecstartdate
    
    Private revrecenddateField As revrecenddate
    
    Private statusField As status
    
    Private projectidField As projectid
    
    Private customeridField As customerid
    
    Private vendoridField As vendorid
    
    Private employeeidField As employeeid
    
    Private classidField As classid
    
    Public Property itemid() As itemid
        Get
            Return Me.itemidField
        End Get
        Set
            Me.itemidField = value
        End Set
    End Property
    
    Public Property itemdesc() As itemdesc
        Get
            Return Me.itemdescField
        End Get
        Set
            Me.itemdescField = value
        End Set
    End Property
    
    Public Property warehouseid() As warehouseid
        Get
            Return Me.warehouseidField
        End Get
        Set
            Me.warehouseidField = value
        End Set
    End Property
    
    Public Property quantity() As quantity
        Get
            Return Me.quantityField
        End Get
        Set
            Me.quantityField = value
        End Set
    End Property
    
    Public Property unit() As unit
        Get
            Return Me.unitField
        End Get
        Set
            Me.unitField = value
        End Set
    End Property
    
    Public Property price() As price
        Get
            Return Me.priceField
        End Get
        Set
            Me.priceField = value
        End Set
    End Property
    
    Public Property discsurchargememo() As discsurchargememo
        Get
            Return Me.discsurchargememoField
        End Get
        Set
            Me.discsurchargememoField = value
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
    
    Public Property departmentid() As departmentid
        Get
            Return Me.departmentidField
        End Get
        Set
            Me.departmentidField = value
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
    ''' Serialized as a wrapper element itemdetails with one itemdetail child per entry. For
    ''' example, a two-entry array yields
    ''' &lt;itemdetails&gt;&lt;itemdetail/&gt;&lt;itemdetail/&gt;&lt;/itemdetails&gt;. Nothing omits
    ''' the wrapper, an empty array writes an empty itemdetails element, and IsNullable false means
    ''' a null entry produces no nil element.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("itemdetail", IsNullable:=false)>  _
    Public Property itemdetails() As itemdetail()
        Get
            Return Me.itemdetailsField
        End Get
        Set
            Me.itemdetailsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Uses the same wrapper rule as itemdetails, with customfield as the item name. The same array
    ''' shape recurs unchanged in updatelineitem and updateexpense.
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
    
    Public Property revrectemplate() As revrectemplate
        Get
            Return Me.revrectemplateField
        End Get
        Set
            Me.revrectemplateField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The class keeps no relation between this value and revrecenddate. Each is an independent
    ''' optional element, and no ordering between the two dates is checked here.
    ''' </summary>
    Public Property revrecstartdate() As revrecstartdate
        Get
            Return Me.revrecstartdateField
        End Get
        Set
            Me.revrecstartdateField = value
        End Set
    End Property
    
    Public Property revrecenddate() As revrecenddate
        Get
            Return Me.revrecenddateField
        End Get
        Set
            Me.revrecenddateField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Like every other member here, status is optional from the serializer's point of view.
    ''' Leaving it Nothing just drops the element.
    ''' </summary>
    Public Property status() As status
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
    
    Public Property projectid() As projectid
        Get
            Return Me.projectidField
        End Get
        Set
            Me.projectidField = value
        End Set
    End Property
    
    Public Property customerid() As customerid
        Get
            Return Me.customeridField
        End Get
        Set
            Me.customeridField = value
        End Set
    End Property
    
    Public Property vendorid() As vendorid
        Get
            Return Me.vendoridField
        End Get
        Set
            Me.vendoridField = value
        End Set
    End Property
    
    Public Property employeeid() As employeeid
        Get
            Return Me.employeeidField
        End Get
        Set
            Me.employeeidField = value
        End Set
    End Property
    
    ''' <summary>
    ''' classid is the last child of recursotransitem. In subtotal, by contrast, classid is followed
    ''' by itemid, so the two record kinds order these elements differently.
    ''' </summary>
    Public Property classid() As classid
        Get
            Return Me.classidField
        End Get
        Set
            Me.classidField = value
        End Set
    End Property
    
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Partial Public Class offset
    
    ''' <summary>
    ''' Holds exactly one of two alternatives. The runtime type of the stored object, not a separate
    ''' flag, decides which element name is written.
    ''' </summary>
    Private itemField As Object
    
    ''' <summary>
    ''' An accountlabel instance is written as &lt;accountlabel&gt; and a glaccountno instance as
    ''' &lt;glaccountno&gt;. When reading, the element name decides which type is created. Any other
    ''' type causes an InvalidOperationException at serialization time, and Nothing writes no child
    ''' at all.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("accountlabel", GetType(accountlabel)),  _
     System.Xml.Serialization.XmlElementAttribute("glaccountno", GetType(glaccountno))>  _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set
            ' Accepts any Object at compile time. The type is only checked when XmlSerializer
            ' processes the instance, not when it is assigned.
            Me.itemField = value
        End Set
    End Property
    
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Partial Public Class personalinfo
    
    ''' <summary>
    ''' Same single-choice pattern as offset, but the permitted types here are contact and
    ''' contactname.
    ''' </summary>
    Private itemField As Object
    
    ''' <summary>
    ''' A contact instance becomes &lt;contact&gt; and a contactname instance becomes
    ''' &lt;contactname&gt;. Only one of them can be present because the field holds one object.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("contact", GetType(contact)),  _
     System.Xml.Serialization.XmlElementAttribute("contactname", GetType(contactname))>  _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
        End Set
    End Property
    
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Partial Public Class updatelineitem
    
    ''' <summary>
    ''' Item is declared first, so whichever element it produces, accountlabel or glaccountno, is
    ''' written before amount.
    ''' </summary>
    Private itemField As Object
    
    Private amountField As amount
    
    Private memoField As memo
    
    Private locationidField As locationid
    
    Private departmentidField As departmentid
    
    Private customfieldsField() As customfield
    
    Private revrectemplateField As revrectemplate
    
    Private defrevaccountField As defrevaccount
    
    Private revrecstartdateField As revrecstartdate
    
    Private revrecenddateField As revrecenddate
    
    Private projectidField As projectid
    
    Private customeridField As customerid
    
    Private vendoridField As vendorid
    
    Private employeeidField As employeeid
    
    Private itemidField As itemid
    
    Private classidField As classid
    
    ''' <summary>
    ''' billable follows classid and sits just before the line_num attribute member. Attributes are
    ''' written on the start tag regardless of where they are declared.
    ''' </summary>
    Private billableField As billable
    
    ''' <summary>
    ''' This is a plain String rather than the line_num type that kitstatus uses, because it is
    ''' mapped to an XML attribute further down.
    ''' </summary>
    Private line_numField As String
    
    ''' <summary>
    ''' The choice pair is accountlabel or glaccountno, the same pair offset allows. The runtime
    ''' type selects the element name, and any other type fails at serialization.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("accountlabel", GetType(accountlabel)),  _
     System.Xml.Serialization.XmlElementAttribute("glaccountno", GetType(glaccountno))>  _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
        End Set
    End Property
    
    Public Property amount() As amount
        Get
            Return Me.amountField
        End Get
        Set
            Me.amountField = value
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
    
    Public Property locationid() As locationid
        Get
            Return Me.locationidField
        End Get
        Set
            Me.locationidField = value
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
    
    <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
    Public Property customfields() As customfield()
        Get
            Return Me.customfieldsField
        End Get
        Set
            Me.customfieldsField = value
        End Set
    End Property
    
    Public Property revrectemplate() As revrectemplate
        Get
            Return Me.revrectemplateField
        End Get
        Set
            Me.revrectemplateField = value
        End Set
    End Property
    
    ''' <summary>
    ''' defrevaccount appears here but not in recursotransitem, so the two line shapes are not
    ''' interchangeable even though most of their members overlap.
    ''' </summary>
    Public Property defrevaccount() As defrevaccount
        Get
            Return Me.defrevaccountField
        End Get
        Set
            Me.defrevaccountField = value
        End Set
    End Property
    
    Public Property revrecstartdate() As revrecstartdate
        Get
            Return Me.revrecstartdateField
        End Get
        Set
            Me.revrecstartdateField = value
        End Set
    End Property
    
    Public Property revrecenddate() As revrecenddate
        Get
            Return Me.revrecenddateField
        End Get
        Set
            Me.revrecenddateField = value
        End Set
    End Property
    
    Public Property projectid() As projectid
        Get
            Return Me.projectidField
        End Get
        Set
            Me.projectidField = value
        End Set
    End Property
    
    Public Property customerid() As customerid
        Get
            Return Me.customeridField
        End Get
        Set
            Me.customeridField = value
        End Set
    End Property
    
    Public Property vendorid() As vendorid
        Get
            Return Me.vendoridField
        End Get
        Set
            Me.vendoridField = value
        End Set
    End Property
    
    Public Property employeeid() As employeeid
        Get
            Return Me.employeeidField
        End Get
        Set
            Me.employeeidField = value
        End Set
    End Property
    
    ''' <summary>
    ''' itemid precedes classid here, whereas subtotal and updatesubtotal put itemid after classid.
    ''' </summary>
    Public Property itemid() As itemid
        Get
            Return Me.itemidField
        End Get
        Set
            Me.itemidField = value
        End Set
    End Property
    
    Public Property classid() As classid
        Get
            Return Me.classidField
        End Get
        Set
            Me.classidField = value
        End Set
    End Property
    
    Public Property billable() As billable
        Get
            Return Me.billableField
        End Get
        Set
            Me.billableField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written as an attribute on the updatelineitem element itself rather than as a child. For
    ''' example, "2" yields &lt;updatelineitem line_num="2"&gt;. Nothing omits the attribute, and
    ''' the string is copied verbatim with no numeric check.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property line_num() As String
        Get
            Return Me.line_numField
        End Get
        Set
            Me.line_numField = value
        End Set
    End Property
    
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Partial Public Class updateexpense
    
    ''' <summary>
    ''' Here the Item choice is expensetype or glaccountno, a different pair from the
    ''' accountlabel/glaccountno choice in updatelineitem.
    ''' </summary>
    Private itemField As Object
    
    Private amountField As amount
    
    Private currencyField As currency
    
    ''' <summary>
    ''' amount, currency, trx_amount and the three exchange-rate members are all independent
    ''' optional elements. Nothing here converts amount into trx_amount, and nothing requires these
    ''' values to be set together.
    ''' </summary>
    Private trx_amountField As trx_amount
    
    Private exchratedateField As exchratedate
    
    Private exchratetypeField As exchratetype
    
    Private exchrateField As exchrate
    
    Private expensedateField As expensedate
    
    Private memoField As memo
    
    ''' <summary>
    ''' form1099 and paidfor are written between memo and locationid. This matches their declaration
    ''' position, not any grouping by meaning.
    ''' </summary>
    Private form1099Field As form1099
    
    Private paidforField As paidfor
    
    Private locationidField As locationid
    
    Private departmentidField As departmentid
    
    Private customfieldsField() As customfield
    
    Private projectidField As projectid
    
    Private customeridField As customerid
    
    Private vendoridField As vendorid
    
    Private employeeidField As employeeid
    
    Private itemidField As itemid
    
    Private classidField As classid
    
    Private billableField As billable
    
    ''' <summary>
    ''' Same attribute mapping as updatelineitem.line_num: a String written as line_num="..." on the
    ''' updateexpense start tag, and omitted when Nothing.
    ''' </summary>
    Private line_numField As String
    
    ''' <summary>
    ''' An expensetype instance is written as &lt;expensetype&gt; and a glaccountno instance as
    ''' &lt;glaccountno&gt;. The chosen element comes before amount because Item is declared first.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("expensetype", GetType(expensetype)),  _
     System.Xml.Serialization.XmlElementAttribute("glaccountno", GetType(glaccountno))>  _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
        End Set
    End Property
    
    Public Property amount() As amount
        Get
            Return Me.amountField
        End Get
        Set
            Me.amountField = value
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
    
    Public Property trx_amount() As trx_amount
        Get
            Return Me.trx_amountField
        End Get
        Set
            Me.trx_amountField = value
        End Set
    End Property
    
    Public Property exchratedate() As exchratedate
        Get
            Return Me.exchratedateField
        End Get
        Set
            Me.exchratedateField = value
        End Set
    End Property
    
    Public Property exchratetype() As exchratetype
        Get
            Return Me.exchratetypeField
        End Get
        Set
            Me.exchratetypeField = value
        End Set
    End Property
    
    Public Property exchrate() As exchrate
        Get
            Return Me.exchrateField
        End Get
        Set
            Me.exchrateField = value
        End Set
    End Property
    
    Public Property expensedate() As expensedate
        Get
            Return Me.expensedateField
        End Get
        Set
            Me.expensedateField = value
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
    
    Public Property form1099() As form1099
        Get
            Return Me.form1099Field
        End Get
        Set
            Me.form1099Field = value
        End Set
    End Property
    
    Public Property paidfor() As paidfor
        Get
            Return Me.paidforField
        End Get
        Set
            Me.paidforField = value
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
    
    Public Property departmentid() As departmentid
        Get
            Return Me.departmentidField
        End Get
        Set
            Me.departmentidField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
    Public Property customfields() As customfield()
        Get
            Return Me.customfieldsField
        End Get
        Set
            Me.customfieldsField = value
        End Set
    End Property
    
    Public Property projectid() As projectid
        Get
            Return Me.projectidField
        End Get
        Set
            Me.projectidField = value
        End Set
    End Property
    
    Public Property customerid() As customerid
        Get
            Return Me.customeridField
        End Get
        Set
            Me.customeridField = value
        End Set
    End Property
    
    Public Property vendorid() As vendorid
        Get
            Return Me.vendoridField
        End Get
        Set
            Me.vendoridField = value
        End Set
    End Property
    
    Public Property employeeid() As employeeid
        Get
            Return Me.employeeidField
        End Get
        Set
            Me.employeeidField = value
        End Set
    End Property
    
    Public Property itemid() As itemid
        Get
            Return Me.itemidField
        End Get
        Set
            Me.itemidField = value
        End Set
    End Property
    
    Public Property classid() As classid
        Get
            Return Me.classidField
        End Get
        Set
            Me.classidField = value
        End Set
    End Property
    
    Public Property billable() As billable
        Get
            Return Me.billableField
        End Get
        Set
            Me.billableField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The XmlAttributeAttribute is what makes this a String attribute instead of a nested element.
    ''' Removing it would turn it into a child element named line_num.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property line_num() As String
        Get
            Return Me.line_numField
        End Get
        Set
            Me.line_numField = value
        End Set
    End Property
    
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Partial Public Class updateexpenses
    
    ''' <summary>
    ''' This is a single Object, not an array, so one updateexpenses instance carries at most one
    ''' child element.
    ''' </summary>
    Private itemField As Object
    
    ''' <summary>
    ''' An expense instance is written as &lt;expense&gt; and an updateexpense instance as
    ''' &lt;updateexpense&gt;. In the second case, that object's own Item choice and line_num
    ''' attribute nest inside it. Any other type fails when serialized.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("expense", GetType(expense)),  _
     System.Xml.Serialization.XmlElementAttribute("updateexpense", GetType(updateexpense))>  _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
        End Set
    End Property
    
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Partial Public Class receipt
    
    ''' <summary>
    ''' paymentdate and receiveddate are separate date elements. Nothing in this class compares them
    ''' or fills one from the other.
    ''' </summary>
    Private paymentdateField As paymentdate
    
    Private payeeField As payee
    
    Private receiveddateField As receiveddate
    
    Private paymentmethodField As paymentmethod
    
    ''' <summary>
    ''' Stored and written like the other scalar members. The class gives it no default, so leaving
    ''' it Nothing omits the element.
    ''' </summary>
    Private undepglaccountnoField As undepglaccountno
    
    Private refidField As refid
    
    Private descriptionField As description
    
    ''' <summary>
    ''' The field is typed as an array of lineitem even though the property is named receiptitems.
    ''' The property name becomes the wrapper element and lineitem becomes each item's element name.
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
    
    Public Property undepglaccountno() As undepglaccountno
        Get
            Return Me.undepglaccountnoField
        End Get
        Set
            Me.undepglaccountnoField = value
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
    ''' For example, a single-entry array yields
    ''' &lt;receiptitems&gt;&lt;lineitem&gt;...&lt;/lineitem&gt;&lt;/receiptitems&gt;. Nothing omits
    ''' the wrapper, an empty array writes an empty receiptitems element, and null entries are
    ''' skipped.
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Partial Public Class subtotal
    
    ''' <summary>
    ''' subtotal and updatesubtotal declare the same twelve members in the same order. Equal values
    ''' therefore produce identical child elements that differ only in the root element name.
    ''' </summary>
    Private descriptionField As description
    
    ''' <summary>
    ''' total, absval and percentval are stored separately. Nothing here derives one from another or
    ''' requires that only one of them be set.
    ''' </summary>
    Private totalField As total
    
    Private absvalField As absval
    
    Private percentvalField As percentval
    
    Private locationidField As locationid
    
    Private departmentidField As departmentid
    
    Private projectidField As projectid
    
    Private customeridField As customerid
    
    Private vendoridField As vendorid
    
    Private employeeidField As employeeid
    
    Private classidField As classid
    
    Private itemidField As itemid
    
    Public Property description() As description
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property
    
    Public Property total() As total
        Get
            Return Me.totalField
        End Get
        Set
            Me.totalField = value
        End Set
    End Property
    
    Public Property absval() As absval
        Get
            Return Me.absvalField
        End Get
        Set
            Me.absvalField = value
        End Set
    End Property
    
    Public Property percentval() As percentval
        Get
            Return Me.percentvalField
        End Get
        Set
            Me.percentvalField = value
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
    
    Public Property departmentid() As departmentid
        Get
            Return Me.departmentidField
        End Get
        Set
            Me.departmentidField = value
        End Set
    End Property
    
    Public Property projectid() As projectid
        Get
            Return Me.projectidField
        End Get
        Set
            Me.projectidField = value
        End Set
    End Property
    
    Public Property customerid() As customerid
        Get
            Return Me.customeridField
        End Get
        Set
            Me.customeridField = value
        End Set
    End Property
    
    Public Property vendorid() As vendorid
        Get
            Return Me.vendoridField
        End Get
        Set
            Me.vendoridField = value
        End Set
    End Property
    
    Public Property employeeid() As employeeid
        Get
            Return Me.employeeidField
        End Get
        Set
            Me.employeeidField = value
        End Set
    End Property
    
    Public Property classid() As classid
        Get
            Return Me.classidField
        End Get
        Set
            Me.classidField = value
        End Set
    End Property
    
    ''' <summary>
    ''' itemid comes after classid here, the reverse of the order in updatelineitem and
    ''' updateexpense. The serialized child order follows that difference.
    ''' </summary>
    Public Property itemid() As itemid
        Get
            Return Me.itemidField
        End Get
        Set
            Me.itemidField = value
        End Set
    End Property
    
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Partial Public Class updatesubtotal
    
    ''' <summary>
    ''' No shared base type links this class to subtotal, so a member added to one of them does not
    ''' appear in the other.
    ''' </summary>
    Private descriptionField As description
    
    ''' <summary>
    ''' As in subtotal, total, absval and percentval are independent optional elements, with no
    ''' calculation or exclusivity enforced between them.
    ''' </summary>
    Private totalField As total
    
    Private absvalField As absval
    
    Private percentvalField As percentval
    
    Private locationidField As locationid
    
    Private departmentidField As departmentid
    
    Private projectidField As projectid
    
    Private customeridField As customerid
    
    Private vendoridField As vendorid
    
    Private employeeidField As employeeid
    
    Private classidField As classid
    
    Private itemidField As itemid
    
    Public Property description() As description
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property
    
    Public Property total() As total
        Get
            Return Me.totalField
        End Get
        Set
            Me.totalField = value
        End Set
    End Property
    
    Public Property absval() As absval
        Get
            Return Me.absvalField
        End Get
        Set
            Me.absvalField = value
        End Set
    End Property
    
    Public Property percentval() As percentval
        Get
            Return Me.percentvalField
        End Get
        Set
            Me.percentvalField = value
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
    
    Public Property departmentid() As departmentid
        Get
            Return Me.departmentidField
        End Get
        Set
            Me.departmentidField = value
        End Set
    End Property
    
    Public Property projectid() As projectid
        Get
            Return Me.projectidField
        End Get
        Set
            Me.projectidField = value
        End Set
    End Property
    
    Public Property customerid() As customerid
        Get
            Return Me.customeridField
        End Get
        Set
            Me.customeridField = value
        End Set
    End Property
    
    Public Property vendorid() As vendorid
        Get
            Return Me.vendoridField
        End Get
        Set
            Me.vendoridField = value
        End Set
    End Property
    
    Public Property employeeid() As employeeid
        Get
            Return Me.employeeidField
        End Get
        Set
            Me.employeeidField = value
        End Set
    End Property
    
    Public Property classid() As classid
        Get
            Return Me.classidField
        End Get
        Set
            Me.classidField = value
        End Set
    End Property
    
    ''' <summary>
    ''' This is the final child of updatesubtotal, emitted after classid, matching subtotal's layout
    ''' exactly.
    ''' </summary>
    Public Property itemid() As itemid
        Get
            Return Me.itemidField
        End Get
        Set
            Me.itemidField = value
        End Set
    End Property
    
End Class


End Namespace
