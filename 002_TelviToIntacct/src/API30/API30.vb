' Defines the XML message classes for bank account, bank reconciliation, credit card transaction
' and receipt requests, each mapped to elements and attributes so that
' System.Xml.Serialization.XmlSerializer can turn an instance into one element tree and read it
' back. Each class carries XmlRoot with an empty namespace, so an instance serialized on its own
' becomes a root element named after the class, with no namespace. Callers fill the properties
' with instances of the small wrapper types such as bankaccountid, currency or payee, then hand
' the object to the serializer; properties left as Nothing are left out of the output. The classes
' hold no logic or shared state. Their only defaults are enum-valued attributes set to false, and
' child elements are written in the order the properties are declared.
Namespace API30
  ''' <summary>
  ''' Savings account creation request. Unlike the update and delete classes, bankaccountid here is
  ''' a child element of type bankaccountid rather than a string attribute, and glaccountno is
  ''' present. DebuggerStepThrough makes the debugger step over these accessors, so a breakpoint is
  ''' needed to stop inside them. Serializable lets runtime serialization copy the private backing
  ''' fields directly.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
   System.SerializableAttribute(),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
   System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>  _
  Public Class create_savingsaccount

    ''' <summary>
    ''' Declared first, so its element is written first. Declaration order of the matching
    ''' properties fixes the sequence of child elements in the output.
    ''' </summary>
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
    ''' Typed as Object because it holds one of two alternative element types; the attributes on the
    ''' Item property decide which element name is used.
    ''' </summary>
    Private itemField As Object

    ''' <summary>
    ''' Second choice slot, for the interest earned pair; it is independent of itemField, so both
    ''' can be set at once.
    ''' </summary>
    Private item1Field As Object

    Private departmentidField As departmentid

    ''' <summary>
    ''' A Nothing value writes no &lt;bankaccountid&gt; element at all rather than an empty one.
    ''' </summary>
    Public Property bankaccountid() As bankaccountid
      Get
        Return Me.bankaccountidField
      End Get
      Set(ByVal value As bankaccountid)
        Me.bankaccountidField = value
      End Set
    End Property

    ''' <summary>
    ''' Written right after bankaccountid. Moving this property above it would swap the two elements
    ''' in the serialized output.
    ''' </summary>
    Public Property bankaccountno() As bankaccountno
      Get
        Return Me.bankaccountnoField
      End Get
      Set(ByVal value As bankaccountno)
        Me.bankaccountnoField = value
      End Set
    End Property

    Public Property locationid() As locationid
      Get
        Return Me.locationidField
      End Get
      Set(ByVal value As locationid)
        Me.locationidField = value
      End Set
    End Property

    Public Property bankname() As bankname
      Get
        Return Me.banknameField
      End Get
      Set(ByVal value As bankname)
        Me.banknameField = value
      End Set
    End Property

    Public Property routingno() As routingno
      Get
        Return Me.routingnoField
      End Get
      Set(ByVal value As routingno)
        Me.routingnoField = value
      End Set
    End Property

    Public Property branchid() As branchid
      Get
        Return Me.branchidField
      End Get
      Set(ByVal value As branchid)
        Me.branchidField = value
      End Set
    End Property

    Public Property phone() As phone
      Get
        Return Me.phoneField
      End Get
      Set(ByVal value As phone)
        Me.phoneField = value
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

    Public Property mailaddress() As mailaddress
      Get
        Return Me.mailaddressField
      End Get
      Set(ByVal value As mailaddress)
        Me.mailaddressField = value
      End Set
    End Property

    Public Property status() As status
      Get
        Return Me.statusField
      End Get
      Set(ByVal value As status)
        Me.statusField = value
      End Set
    End Property

    Public Property disableiet() As disableiet
      Get
        Return Me.disableietField
      End Get
      Set(ByVal value As disableiet)
        Me.disableietField = value
      End Set
    End Property

    ''' <summary>
    ''' Written as a nested &lt;financialdata&gt; element whose content comes from that type's own
    ''' mapping.
    ''' </summary>
    Public Property financialdata() As financialdata
      Get
        Return Me.financialdataField
      End Get
      Set(ByVal value As financialdata)
        Me.financialdataField = value
      End Set
    End Property

    ''' <summary>
    ''' Only the create request carries this element. The two update classes have no glaccountno
    ''' member, so it cannot be changed through them.
    ''' </summary>
    Public Property glaccountno() As glaccountno
      Get
        Return Me.glaccountnoField
      End Get
      Set(ByVal value As glaccountno)
        Me.glaccountnoField = value
      End Set
    End Property

    ''' <summary>
    ''' XmlSerializer picks the element name from the runtime type of the value. A
    ''' servicechargeaccountlabel instance is written as &lt;servicechargeaccountlabel&gt;, and a
    ''' servicechargeglaccount instance as &lt;servicechargeglaccount&gt;. Assigning any other type
    ''' makes serialization throw InvalidOperationException. On read, the deserializer creates
    ''' whichever of the two types matches the element it meets, so callers must test the type with
    ''' TypeOf before casting.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("servicechargeaccountlabel", GetType(servicechargeaccountlabel)),  _
     System.Xml.Serialization.XmlElementAttribute("servicechargeglaccount", GetType(servicechargeglaccount))>  _
    Public Property Item() As Object
      Get
        Return Me.itemField
      End Get
      Set(ByVal value As Object)
        Me.itemField = value
      End Set
    End Property

    ''' <summary>
    ''' Same choice pattern for the interest earned pair: an interestearnedaccountlabel value gives
    ''' &lt;interestearnedaccountlabel&gt;, and an interestearnedglaccount value gives
    ''' &lt;interestearnedglaccount&gt;. Nothing writes neither element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("interestearnedaccountlabel", GetType(interestearnedaccountlabel)),  _
     System.Xml.Serialization.XmlElementAttribute("interestearnedglaccount", GetType(interestearnedglaccount))>  _
    Public Property Item1() As Object
      Get
        Return Me.item1Field
      End Get
      Set(ByVal value As Object)
        Me.item1Field = value
      End Set
    End Property

    ''' <summary>
    ''' Last child element of the request, because it is the last property declared.
    ''' </summary>
    Public Property departmentid() As departmentid
      Get
        Return Me.departmentidField
      End Get
      Set(ByVal value As departmentid)
        Me.departmentidField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Checking account update request. It has the same elements as update_savingsaccount plus
  ''' checkinfocontact, checklayout and nextcheck, and it has no glaccountno. The account is named
  ''' by the bankaccountid string attribute on the root element rather than by a child element.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
   System.SerializableAttribute(),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
   System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>  _
  Public Class update_checkingaccount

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

    ''' <summary>
    ''' Object-typed choice slot; see the Item property for how the element name is chosen.
    ''' </summary>
    Private itemField As Object

    Private item1Field As Object

    Private departmentidField As departmentid

    Private checkinfocontactField As checkinfocontact

    Private checklayoutField As checklayout

    Private nextcheckField As nextcheck

    ''' <summary>
    ''' Plain string rather than the bankaccountid wrapper type, because it is written as an
    ''' attribute, which can only hold text.
    ''' </summary>
    Private bankaccountidField As String

    ''' <summary>
    ''' Initialised to false to match the DefaultValue on the set_nulls property, so a new instance
    ''' writes no set_nulls attribute. If one is changed without the other, the attribute starts
    ''' appearing with the old default value.
    ''' </summary>
    Private set_nullsField As update_checkingaccountSet_nulls = update_checkingaccountSet_nulls.false

    ''' <summary>
    ''' Same pairing with DefaultValue as set_nullsField; left at false, no externalkey attribute is
    ''' written.
    ''' </summary>
    Private externalkeyField As update_checkingaccountExternalkey = update_checkingaccountExternalkey.false

    Public Property bankaccountno() As bankaccountno
      Get
        Return Me.bankaccountnoField
      End Get
      Set(ByVal value As bankaccountno)
        Me.bankaccountnoField = value
      End Set
    End Property

    Public Property locationid() As locationid
      Get
        Return Me.locationidField
      End Get
      Set(ByVal value As locationid)
        Me.locationidField = value
      End Set
    End Property

    Public Property bankname() As bankname
      Get
        Return Me.banknameField
      End Get
      Set(ByVal value As bankname)
        Me.banknameField = value
      End Set
    End Property

    Public Property routingno() As routingno
      Get
        Return Me.routingnoField
      End Get
      Set(ByVal value As routingno)
        Me.routingnoField = value
      End Set
    End Property

    Public Property branchid() As branchid
      Get
        Return Me.branchidField
      End Get
      Set(ByVal value As branchid)
        Me.branchidField = value
      End Set
    End Property

    Public Property phone() As phone
      Get
        Return Me.phoneField
      End Get
      Set(ByVal value As phone)
        Me.phoneField = value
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

    Public Property mailaddress() As mailaddress
      Get
        Return Me.mailaddressField
      End Get
      Set(ByVal value As mailaddress)
        Me.mailaddressField = value
      End Set
    End Property

    Public Property status() As status
      Get
        Return Me.statusField
      End Get
      Set(ByVal value As status)
        Me.statusField = value
      End Set
    End Property

    Public Property disableiet() As disableiet
      Get
        Return Me.disableietField
      End Get
      Set(ByVal value As disableiet)
        Me.disableietField = value
      End Set
    End Property

    ''' <summary>
    ''' Nested &lt;financialdata&gt; element, written after disableiet and before the service charge
    ''' choice.
    ''' </summary>
    Public Property financialdata() As financialdata
      Get
        Return Me.financialdataField
      End Get
      Set(ByVal value As financialdata)
        Me.financialdataField = value
      End Set
    End Property

    ''' <summary>
    ''' Runtime type chooses between &lt;servicechargeaccountlabel&gt; and
    ''' &lt;servicechargeglaccount&gt;; any other type fails at serialization.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("servicechargeaccountlabel", GetType(servicechargeaccountlabel)),  _
     System.Xml.Serialization.XmlElementAttribute("servicechargeglaccount", GetType(servicechargeglaccount))>  _
    Public Property Item() As Object
      Get
        Return Me.itemField
      End Get
      Set(ByVal value As Object)
        Me.itemField = value
      End Set
    End Property

    ''' <summary>
    ''' Runtime type chooses between &lt;interestearnedaccountlabel&gt; and
    ''' &lt;interestearnedglaccount&gt;; Nothing omits both.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("interestearnedaccountlabel", GetType(interestearnedaccountlabel)),  _
     System.Xml.Serialization.XmlElementAttribute("interestearnedglaccount", GetType(interestearnedglaccount))>  _
    Public Property Item1() As Object
      Get
        Return Me.item1Field
      End Get
      Set(ByVal value As Object)
        Me.item1Field = value
      End Set
    End Property

    Public Property departmentid() As departmentid
      Get
        Return Me.departmentidField
      End Get
      Set(ByVal value As departmentid)
        Me.departmentidField = value
      End Set
    End Property

    ''' <summary>
    ''' This and the next two properties exist only on the checking account update. They are written
    ''' after departmentid, in declaration order.
    ''' </summary>
    Public Property checkinfocontact() As checkinfocontact
      Get
        Return Me.checkinfocontactField
      End Get
      Set(ByVal value As checkinfocontact)
        Me.checkinfocontactField = value
      End Set
    End Property

    Public Property checklayout() As checklayout
      Get
        Return Me.checklayoutField
      End Get
      Set(ByVal value As checklayout)
        Me.checklayoutField = value
      End Set
    End Property

    ''' <summary>
    ''' Written as the last child element, since it is the last element-mapped property declared.
    ''' </summary>
    Public Property nextcheck() As nextcheck
      Get
        Return Me.nextcheckField
      End Get
      Set(ByVal value As nextcheck)
        Me.nextcheckField = value
      End Set
    End Property

    ''' <summary>
    ''' XmlAttribute makes this an attribute of the root element, e.g. &lt;update_checkingaccount
    ''' bankaccountid="A1"&gt;. A Nothing value writes no attribute.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property bankaccountid() As String
      Get
        Return Me.bankaccountidField
      End Get
      Set(ByVal value As String)
        Me.bankaccountidField = value
      End Set
    End Property

    ''' <summary>
    ''' DefaultValue(false) tells XmlSerializer to skip the attribute whenever the value equals
    ''' false, so it appears only when a caller sets another member of
    ''' update_checkingaccountSet_nulls. On read, a missing attribute leaves the field at its
    ''' initialised false.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(update_checkingaccountSet_nulls.false)>  _
    Public Property set_nulls() As update_checkingaccountSet_nulls
      Get
        Return Me.set_nullsField
      End Get
      Set(ByVal value As update_checkingaccountSet_nulls)
        Me.set_nullsField = value
      End Set
    End Property

    ''' <summary>
    ''' Same omission rule as set_nulls: written only when the value differs from false, and read
    ''' back as false when absent.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(update_checkingaccountExternalkey.false)>  _
    Public Property externalkey() As update_checkingaccountExternalkey
      Get
        Return Me.externalkeyField
      End Get
      Set(ByVal value As update_checkingaccountExternalkey)
        Me.externalkeyField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Savings account update request. It mirrors update_checkingaccount without the three
  ''' check-related elements. Its set_nulls and externalkey attributes use their own enum types, so
  ''' a value from the checking account class cannot be assigned here without conversion.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
   System.SerializableAttribute(),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
   System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>  _
  Public Class update_savingsaccount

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

    ''' <summary>
    ''' Choice slot for the service charge pair, filled with one of the two types listed on Item.
    ''' </summary>
    Private itemField As Object

    Private item1Field As Object

    Private departmentidField As departmentid

    ''' <summary>
    ''' Text of the bankaccountid attribute on &lt;update_savingsaccount&gt;; Nothing leaves the
    ''' attribute out.
    ''' </summary>
    Private bankaccountidField As String

    ''' <summary>
    ''' Starts at false to agree with the DefaultValue on set_nulls, so the attribute stays out of
    ''' the output until changed.
    ''' </summary>
    Private set_nullsField As update_savingsaccountSet_nulls = update_savingsaccountSet_nulls.false

    ''' <summary>
    ''' Starts at false to agree with the DefaultValue on externalkey.
    ''' </summary>
    Private externalkeyField As update_savingsaccountExternalkey = update_savingsaccountExternalkey.false

    Public Property bankaccountno() As bankaccountno
      Get
        Return Me.bankaccountnoField
      End Get
      Set(ByVal value As bankaccountno)
        Me.bankaccountnoField = value
      End Set
    End Property

    Public Property locationid() As locationid
      Get
        Return Me.locationidField
      End Get
      Set(ByVal value As locationid)
        Me.locationidField = value
      End Set
    End Property

    Public Property bankname() As bankname
      Get
        Return Me.banknameField
      End Get
      Set(ByVal value As bankname)
        Me.banknameField = value
      End Set
    End Property

    Public Property routingno() As routingno
      Get
        Return Me.routingnoField
      End Get
      Set(ByVal value As routingno)
        Me.routingnoField = value
      End Set
    End Property

    Public Property branchid() As branchid
      Get
        Return Me.branchidField
      End Get
      Set(ByVal value As branchid)
        Me.branchidField = value
      End Set
    End Property

    Public Property phone() As phone
      Get
        Return Me.phoneField
      End Get
      Set(ByVal value As phone)
        Me.phoneField = value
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

    Public Property mailaddress() As mailaddress
      Get
        Return Me.mailaddressField
      End Get
      Set(ByVal value As mailaddress)
        Me.mailaddressField = value
      End Set
    End Property

    Public Property status() As status
      Get
        Return Me.statusField
      End Get
      Set(ByVal value As status)
        Me.statusField = value
      End Set
    End Property

    Public Property disableiet() As disableiet
      Get
        Return Me.disableietField
      End Get
      Set(ByVal value As disableiet)
        Me.disableietField = value
      End Set
    End Property

    Public Property financialdata() As financialdata
      Get
        Return Me.financialdataField
      End Get
      Set(ByVal value As financialdata)
        Me.financialdataField = value
      End Set
    End Property

    ''' <summary>
    ''' Same element-name choice as in create_savingsaccount, picked from the runtime type of the
    ''' value.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("servicechargeaccountlabel", GetType(servicechargeaccountlabel)),  _
     System.Xml.Serialization.XmlElementAttribute("servicechargeglaccount", GetType(servicechargeglaccount))>  _
    Public Property Item() As Object
      Get
        Return Me.itemField
      End Get
      Set(ByVal value As Object)
        Me.itemField = value
      End Set
    End Property

    ''' <summary>
    ''' Element name comes from the runtime type: interestearnedaccountlabel or
    ''' interestearnedglaccount.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("interestearnedaccountlabel", GetType(interestearnedaccountlabel)),  _
     System.Xml.Serialization.XmlElementAttribute("interestearnedglaccount", GetType(interestearnedglaccount))>  _
    Public Property Item1() As Object
      Get
        Return Me.item1Field
      End Get
      Set(ByVal value As Object)
        Me.item1Field = value
      End Set
    End Property

    Public Property departmentid() As departmentid
      Get
        Return Me.departmentidField
      End Get
      Set(ByVal value As departmentid)
        Me.departmentidField = value
      End Set
    End Property

    ''' <summary>
    ''' Root-element attribute holding the account key as text.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property bankaccountid() As String
      Get
        Return Me.bankaccountidField
      End Get
      Set(ByVal value As String)
        Me.bankaccountidField = value
      End Set
    End Property

    ''' <summary>
    ''' Omitted from the XML while equal to false; any other enum member is written by its name.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(update_savingsaccountSet_nulls.false)>  _
    Public Property set_nulls() As update_savingsaccountSet_nulls
      Get
        Return Me.set_nullsField
      End Get
      Set(ByVal value As update_savingsaccountSet_nulls)
        Me.set_nullsField = value
      End Set
    End Property

    ''' <summary>
    ''' Omitted from the XML while equal to false, which is also the value used when the attribute
    ''' is missing on read.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(update_savingsaccountExternalkey.false)>  _
    Public Property externalkey() As update_savingsaccountExternalkey
      Get
        Return Me.externalkeyField
      End Get
      Set(ByVal value As update_savingsaccountExternalkey)
        Me.externalkeyField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Checking account deletion request made only of attributes, so it serializes as an empty
  ''' element such as &lt;delete_checkingaccount bankaccountid="A1"/&gt;. With bankaccountid left as
  ''' Nothing and externalkey at false, the element has no attributes at all.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
   System.SerializableAttribute(),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
   System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>  _
  Public Class delete_checkingaccount

    Private bankaccountidField As String

    ''' <summary>
    ''' Initialised to the same value as the DefaultValue on externalkey, so a new request omits the
    ''' attribute.
    ''' </summary>
    Private externalkeyField As delete_checkingaccountExternalkey = delete_checkingaccountExternalkey.false

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property bankaccountid() As String
      Get
        Return Me.bankaccountidField
      End Get
      Set(ByVal value As String)
        Me.bankaccountidField = value
      End Set
    End Property

    ''' <summary>
    ''' Written only when set to something other than false.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(delete_checkingaccountExternalkey.false)>  _
    Public Property externalkey() As delete_checkingaccountExternalkey
      Get
        Return Me.externalkeyField
      End Get
      Set(ByVal value As delete_checkingaccountExternalkey)
        Me.externalkeyField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Savings account deletion request with the same attribute-only shape as delete_checkingaccount.
  ''' It uses its own externalkey enum type.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
   System.SerializableAttribute(),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
   System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>  _
  Public Class delete_savingsaccount

    Private bankaccountidField As String

    ''' <summary>
    ''' Starts at false, matching the DefaultValue, so the attribute is omitted until changed.
    ''' </summary>
    Private externalkeyField As delete_savingsaccountExternalkey = delete_savingsaccountExternalkey.false

    ''' <summary>
    ''' Attribute on &lt;delete_savingsaccount&gt;; Nothing means the root element carries no key.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property bankaccountid() As String
      Get
        Return Me.bankaccountidField
      End Get
      Set(ByVal value As String)
        Me.bankaccountidField = value
      End Set
    End Property

    ''' <summary>
    ''' Skipped by the serializer while false.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(delete_savingsaccountExternalkey.false)>  _
    Public Property externalkey() As delete_savingsaccountExternalkey
      Get
        Return Me.externalkeyField
      End Get
      Set(ByVal value As delete_savingsaccountExternalkey)
        Me.externalkeyField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Bank reconciliation request. Header values come first as single child elements, in declaration
  ''' order, followed by the banktxns list.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
   System.SerializableAttribute(),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
   System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>  _
  Public Class reconcile_bank

    Private bankaccountidField As bankaccountid

    Private cutoffdateField As cutoffdate

    Private statementendingdateField As statementendingdate

    Private reconmodeField As reconmode

    Private statementendingbalanceField As statementendingbalance

    ''' <summary>
    ''' Backing array for the transaction list. It is replaced wholesale through the property, so
    ''' callers build the complete array before assigning it.
    ''' </summary>
    Private banktxnsField() As banktxn

    Public Property bankaccountid() As bankaccountid
      Get
        Return Me.bankaccountidField
      End Get
      Set(ByVal value As bankaccountid)
        Me.bankaccountidField = value
      End Set
    End Property

    Public Property cutoffdate() As cutoffdate
      Get
        Return Me.cutoffdateField
      End Get
      Set(ByVal value As cutoffdate)
        Me.cutoffdateField = value
      End Set
    End Property

    Public Property statementendingdate() As statementendingdate
      Get
        Return Me.statementendingdateField
      End Get
      Set(ByVal value As statementendingdate)
        Me.statementendingdateField = value
      End Set
    End Property

    Public Property reconmode() As reconmode
      Get
        Return Me.reconmodeField
      End Get
      Set(ByVal value As reconmode)
        Me.reconmodeField = value
      End Set
    End Property

    Public Property statementendingbalance() As statementendingbalance
      Get
        Return Me.statementendingbalanceField
      End Get
      Set(ByVal value As statementendingbalance)
        Me.statementendingbalanceField = value
      End Set
    End Property

    ''' <summary>
    ''' XmlArrayItem wraps the array: the property becomes a &lt;banktxns&gt; container, and each
    ''' entry becomes a &lt;banktxn&gt; child. For example, a two-entry array gives
    ''' &lt;banktxns&gt;&lt;banktxn/&gt;&lt;banktxn/&gt;&lt;/banktxns&gt; with each entry's content
    ''' inside. A Nothing array writes no container, while an empty array writes an empty
    ''' &lt;banktxns/&gt;.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("banktxn", IsNullable:=False)>  _
    Public Property banktxns() As banktxn()
      Get
        Return Me.banktxnsField
      End Get
      Set(ByVal value As banktxn())
        Me.banktxnsField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Credit card transaction update request. The transaction is identified by the key attribute,
  ''' and the body carries replacement header fields plus a list of line items.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
   System.SerializableAttribute(),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
   System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>  _
  Public Class update_cctransaction

    Private paymentdateField As paymentdate

    Private referencenoField As referenceno

    Private payeeField As payee

    Private descriptionField As description

    ''' <summary>
    ''' Typed as Object() because the list may mix ccpayitem and updateccpayitem entries in one
    ''' array.
    ''' </summary>
    Private updateccpayitemsField() As Object

    Private keyField As String

    Public Property paymentdate() As paymentdate
      Get
        Return Me.paymentdateField
      End Get
      Set(ByVal value As paymentdate)
        Me.paymentdateField = value
      End Set
    End Property

    Public Property referenceno() As referenceno
      Get
        Return Me.referencenoField
      End Get
      Set(ByVal value As referenceno)
        Me.referencenoField = value
      End Set
    End Property

    Public Property payee() As payee
      Get
        Return Me.payeeField
      End Get
      Set(ByVal value As payee)
        Me.payeeField = value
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

    ''' <summary>
    ''' Each entry's runtime type picks its element name inside the &lt;updateccpayitems&gt;
    ''' container: ccpayitem entries become &lt;ccpayitem&gt;, and updateccpayitem entries become
    ''' &lt;updateccpayitem&gt;. Array order is kept in the output. An entry of any other type makes
    ''' serialization throw.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("ccpayitem", GetType(ccpayitem), IsNullable:=False),  _
     System.Xml.Serialization.XmlArrayItemAttribute("updateccpayitem", GetType(updateccpayitem), IsNullable:=False)>  _
    Public Property updateccpayitems() As Object()
      Get
        Return Me.updateccpayitemsField
      End Get
      Set(ByVal value As Object())
        Me.updateccpayitemsField = value
      End Set
    End Property

    ''' <summary>
    ''' String attribute on the root element; Nothing omits it.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property key() As String
      Get
        Return Me.keyField
      End Get
      Set(ByVal value As String)
        Me.keyField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Line item used inside update_cctransaction's list. Its elements match wuccpayitem's, and it
  ''' adds the line_num attribute. Its XmlRoot also lets it be serialized on its own as
  ''' &lt;updateccpayitem&gt;.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
   System.SerializableAttribute(),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
   System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>  _
  Public Class updateccpayitem

    ''' <summary>
    ''' Choice slot holding either an accountlabel or a glaccountno instance.
    ''' </summary>
    Private itemField As Object

    Private descriptionField As description

    Private paymentamountField As paymentamount

    Private departmentidField As departmentid

    Private locationidField As locationid

    ''' <summary>
    ''' Kept as text, so no numeric check is made on it.
    ''' </summary>
    Private line_numField As String

    ''' <summary>
    ''' Runtime type decides the element: accountlabel gives &lt;accountlabel&gt;, and glaccountno
    ''' gives &lt;glaccountno&gt;. Being declared first, this element comes before description.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("accountlabel", GetType(accountlabel)),  _
     System.Xml.Serialization.XmlElementAttribute("glaccountno", GetType(glaccountno))>  _
    Public Property Item() As Object
      Get
        Return Me.itemField
      End Get
      Set(ByVal value As Object)
        Me.itemField = value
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

    Public Property paymentamount() As paymentamount
      Get
        Return Me.paymentamountField
      End Get
      Set(ByVal value As paymentamount)
        Me.paymentamountField = value
      End Set
    End Property

    Public Property departmentid() As departmentid
      Get
        Return Me.departmentidField
      End Get
      Set(ByVal value As departmentid)
        Me.departmentidField = value
      End Set
    End Property

    Public Property locationid() As locationid
      Get
        Return Me.locationidField
      End Get
      Set(ByVal value As locationid)
        Me.locationidField = value
      End Set
    End Property

    ''' <summary>
    ''' Written as an attribute of the item element exactly as given. For example, "2" gives
    ''' line_num="2", and Nothing omits the attribute.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property line_num() As String
      Get
        Return Me.line_numField
      End Get
      Set(ByVal value As String)
        Me.line_numField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Credit card transaction reversal request: a key attribute plus the datereversed and memo
  ''' elements.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
   System.SerializableAttribute(),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
   System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>  _
  Public Class reverse_cctransaction

    Private datereversedField As datereversed

    Private memoField As memo

    ''' <summary>
    ''' Backing text for the key attribute; left as Nothing, the root element has no key.
    ''' </summary>
    Private keyField As String

    Public Property datereversed() As datereversed
      Get
        Return Me.datereversedField
      End Get
      Set(ByVal value As datereversed)
        Me.datereversedField = value
      End Set
    End Property

    Public Property memo() As memo
      Get
        Return Me.memoField
      End Get
      Set(ByVal value As memo)
        Me.memoField = value
      End Set
    End Property

    ''' <summary>
    ''' XmlAttribute puts this on &lt;reverse_cctransaction&gt; itself rather than in a child
    ''' element.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property key() As String
      Get
        Return Me.keyField
      End Get
      Set(ByVal value As String)
        Me.keyField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Credit card transaction with its own line list. Unlike update_cctransaction, the list accepts
  ''' only wuccpayitem entries, and there is no key attribute.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
   System.SerializableAttribute(),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
   System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>  _
  Public Class wucctransaction

    Private creditcardidField As creditcardid

    Private datecreatedField As datecreated

    Private payeeField As payee

    Private referencenoField As referenceno

    Private descriptionField As description

    ''' <summary>
    ''' Strongly typed array, so only wuccpayitem entries can be stored and no runtime type choice
    ''' is involved.
    ''' </summary>
    Private wuccpayitemsField() As wuccpayitem

    Public Property creditcardid() As creditcardid
      Get
        Return Me.creditcardidField
      End Get
      Set(ByVal value As creditcardid)
        Me.creditcardidField = value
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

    Public Property payee() As payee
      Get
        Return Me.payeeField
      End Get
      Set(ByVal value As payee)
        Me.payeeField = value
      End Set
    End Property

    Public Property referenceno() As referenceno
      Get
        Return Me.referencenoField
      End Get
      Set(ByVal value As referenceno)
        Me.referencenoField = value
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

    ''' <summary>
    ''' Serialized as a &lt;wuccpayitems&gt; container with one &lt;wuccpayitem&gt; child per entry,
    ''' in array order. Nothing omits the container.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("wuccpayitem", IsNullable:=False)>  _
    Public Property wuccpayitems() As wuccpayitem()
      Get
        Return Me.wuccpayitemsField
      End Get
      Set(ByVal value As wuccpayitem())
        Me.wuccpayitemsField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Line item for wucctransaction. It has the same element sequence as updateccpayitem but no
  ''' line_num attribute.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
   System.SerializableAttribute(),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
   System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>  _
  Public Class wuccpayitem

    ''' <summary>
    ''' Holds either accountlabel or glaccountno; the Item attributes map each type to its element
    ''' name.
    ''' </summary>
    Private itemField As Object

    Private descriptionField As description

    Private paymentamountField As paymentamount

    Private departmentidField As departmentid

    Private locationidField As locationid

    ''' <summary>
    ''' An accountlabel value is written as &lt;accountlabel&gt;, and a glaccountno value as
    ''' &lt;glaccountno&gt;. Any other type fails at serialization.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("accountlabel", GetType(accountlabel)),  _
     System.Xml.Serialization.XmlElementAttribute("glaccountno", GetType(glaccountno))>  _
    Public Property Item() As Object
      Get
        Return Me.itemField
      End Get
      Set(ByVal value As Object)
        Me.itemField = value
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

    ''' <summary>
    ''' Element named &lt;paymentamount&gt;, in contrast to the &lt;amount&gt; element on receipt
    ''' items.
    ''' </summary>
    Public Property paymentamount() As paymentamount
      Get
        Return Me.paymentamountField
      End Get
      Set(ByVal value As paymentamount)
        Me.paymentamountField = value
      End Set
    End Property

    Public Property departmentid() As departmentid
      Get
        Return Me.departmentidField
      End Get
      Set(ByVal value As departmentid)
        Me.departmentidField = value
      End Set
    End Property

    Public Property locationid() As locationid
      Get
        Return Me.locationidField
      End Get
      Set(ByVal value As locationid)
        Me.locationidField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Receipt request. It has a header of bank, date and deposit values, a choice between customerid
  ''' and payer, then reference, description and the wureceiptitems list.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
   System.SerializableAttribute(),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
   System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>  _
  Public Class wureceipt

    Private bankaccountidField As bankaccountid

    Private datecreatedField As datecreated

    Private depositidField As depositid

    Private depositdateField As depositdate

    ''' <summary>
    ''' Object-typed so it can hold either a customerid or a payer instance.
    ''' </summary>
    Private itemField As Object

    Private referencenoField As referenceno

    Private descriptionField As description

    Private wureceiptitemsField() As wureceiptitem

    Public Property bankaccountid() As bankaccountid
      Get
        Return Me.bankaccountidField
      End Get
      Set(ByVal value As bankaccountid)
        Me.bankaccountidField = value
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

    Public Property depositid() As depositid
      Get
        Return Me.depositidField
      End Get
      Set(ByVal value As depositid)
        Me.depositidField = value
      End Set
    End Property

    Public Property depositdate() As depositdate
      Get
        Return Me.depositdateField
      End Get
      Set(ByVal value As depositdate)
        Me.depositdateField = value
      End Set
    End Property

    ''' <summary>
    ''' The runtime type selects the element: a customerid value gives &lt;customerid&gt;, and a
    ''' payer value gives &lt;payer&gt;. It sits between depositdate and referenceno because of
    ''' declaration order.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("customerid", GetType(customerid)),  _
     System.Xml.Serialization.XmlElementAttribute("payer", GetType(payer))>  _
    Public Property Item() As Object
      Get
        Return Me.itemField
      End Get
      Set(ByVal value As Object)
        Me.itemField = value
      End Set
    End Property

    Public Property referenceno() As referenceno
      Get
        Return Me.referencenoField
      End Get
      Set(ByVal value As referenceno)
        Me.referencenoField = value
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

    ''' <summary>
    ''' Written as a &lt;wureceiptitems&gt; container holding one &lt;wureceiptitem&gt; per entry;
    ''' an empty array gives an empty container.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("wureceiptitem", IsNullable:=False)>  _
    Public Property wureceiptitems() As wureceiptitem()
      Get
        Return Me.wureceiptitemsField
      End Get
      Set(ByVal value As wureceiptitem())
        Me.wureceiptitemsField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Receipt line item. It matches wuccpayitem except that its value property is amount, so the
  ''' element is named &lt;amount&gt; rather than &lt;paymentamount&gt;.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
   System.SerializableAttribute(),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
   System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>  _
  Public Class wureceiptitem

    Private itemField As Object

    Private descriptionField As description

    Private amountField As amount

    Private departmentidField As departmentid

    Private locationidField As locationid

    ''' <summary>
    ''' Choice between &lt;accountlabel&gt; and &lt;glaccountno&gt;, decided by the runtime type of
    ''' the assigned value.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("accountlabel", GetType(accountlabel)),  _
     System.Xml.Serialization.XmlElementAttribute("glaccountno", GetType(glaccountno))>  _
    Public Property Item() As Object
      Get
        Return Me.itemField
      End Get
      Set(ByVal value As Object)
        Me.itemField = value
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

    ''' <summary>
    ''' Element named &lt;amount&gt;. It is written after description and before departmentid,
    ''' following declaration order.
    ''' </summary>
    Public Property amount() As amount
      Get
        Return Me.amountField
      End Get
      Set(ByVal value As amount)
        Me.amountField = value
      End Set
    End Property

    Public Property departmentid() As departmentid
      Get
        Return Me.departmentidField
      End Get
      Set(ByVal value As departmentid)
        Me.departmentidField = value
      End Set
    End Property

    Public Property locationid() As locationid
      Get
        Return Me.locationidField
      End Get
      Set(ByVal value As locationid)
        Me.locationidField = value
      End Set
    End Property
  End Class

End Namespace
