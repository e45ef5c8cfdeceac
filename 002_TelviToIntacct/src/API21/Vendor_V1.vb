' Defines the XML request bodies for creating a vendor, updating one, changing only its
' visibility, and deleting one, so that XmlSerializer can turn each object into a single root
' element named after its class. Each class only stores values in private fields behind plain
' properties and holds no logic. Properties without an attribute become child elements, written in
' the order they are declared. Properties marked XmlAttribute land on the root start tag, and
' arrays become a wrapper element with one child per item. A property left as Nothing produces no
' output. The vendor key is a child element on create but a root attribute on update, visibility
' and delete.
Imports System.Xml.Serialization

Namespace API21

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Partial Public Class create_vendor
    
    ''' <summary>
    ''' Only create_vendor sends the vendor key as an ordinary child element. Because it is declared
    ''' first, it is written as the first child. The other three classes in this file put the key in
    ''' an attribute instead.
    ''' </summary>
    Private vendoridField As String
    
    ''' <summary>
    ''' Every String member below is written exactly as assigned, with no trimming, parsing or
    ''' length check. Empty text still produces an element, while Nothing omits the element
    ''' entirely.
    ''' </summary>
    Private nameField As String
    
    Private parentidField As String
    
    Private termnameField As String
    
    Private glaccountnoField As String
    
    Private accountlabelField As String
    
    Private vendtypeField As String
    
    Private taxidField As String
    
    ''' <summary>
    ''' Kept as text rather than a numeric type, so a value such as "5000.00" is written character
    ''' for character. No rounding, culture formatting or range check happens before serialization.
    ''' </summary>
    Private creditlimitField As String
    
    Private paymethodField As String
    
    Private billingtypeField As String
    
    Private vendoraccountnoField As String
    
    Private displocacctnocheckField As String
    
    ''' <summary>
    ''' Flag-like values such as this one and the payment switches further down are plain strings.
    ''' The serializer writes whatever text was set. Leaving one as Nothing drops the element rather
    ''' than sending a false value.
    ''' </summary>
    Private onholdField As String
    
    Private donotcutcheckField As String
    
    Private commentsField As String
    
    Private statusField As String
    
    Private currencyField As String
    
    Private onetimeField As String
    
    ''' <summary>
    ''' This element and onetime appear only in create_vendor. update_vendor declares neither, so
    ''' code filling both request types cannot share these two assignments.
    ''' </summary>
    Private externalidField As String
    
    ''' <summary>
    ''' The nested objects from here to contactinfo serialize as child elements whose inner layout
    ''' comes from their own classes. Leaving one as Nothing removes that whole subtree from the
    ''' request.
    ''' </summary>
    Private primaryField As primary
    
    Private returntoField As returnto
    
    Private paytoField As payto
    
    Private contactinfoField As contactinfo
    
    ''' <summary>
    ''' Arrays are held by reference and the serializer walks them at write time. Entries changed
    ''' after assignment, but before serialization, show up in the output.
    ''' </summary>
    Private contactlistField() As contactitem
    
    Private name1099Field As String
    
    Private form1099typeField As String
    
    Private form1099boxField As String
    
    Private customfieldsField() As customfield
    
    Private paymentnotifyField As String
    
    Private achenabledField As String
    
    Private wireenabledField As String
    
    Private checkenabledField As String
    
    ''' <summary>
    ''' Bank routing and account numbers stay as strings, which keeps leading zeros such as
    ''' "021000021" intact. A numeric type would lose them. Nothing here checks digit counts or
    ''' masks the value.
    ''' </summary>
    Private achbankroutingnumberField As String
    
    Private achaccountnumberField As String
    
    Private achaccounttypeField As String
    
    Private achremittancetypeField As String
    
    Private wirebanknameField As String
    
    Private wirebankroutingnumberField As String
    
    Private wireaccountnumberField As String
    
    Private wireaccounttypeField As String
    
    Private pmplusremittancetypeField As String
    
    Private pmplusemailField As String
    
    Private pmplusfaxField As String
    
    Private displaytermdiscountField As String
    
    ''' <summary>
    ''' Typed as the visibility class, so its inner shape is defined there. update_vendorvisibility
    ''' reuses the same type to send this element on its own.
    ''' </summary>
    Private visibilityField As visibility
    
    Private supdocidField As String
    
    Private mergepaymentreqField As String
    
    ''' <summary>
    ''' The initializer matches the DefaultValue attribute on the ignoreduplicates property. A new
    ''' instance therefore starts at the value the serializer treats as default and omits it. On
    ''' deserialization, a missing attribute leaves this initial value in place.
    ''' </summary>
    Private ignoreduplicatesField As create_vendorIgnoreduplicates = create_vendorIgnoreduplicates.false
    
    Public Property vendorid() As String
        Get
            Return Me.vendoridField
        End Get
        Set
            Me.vendoridField = value
        End Set
    End Property
    
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
        End Set
    End Property
    
    Public Property parentid() As String
        Get
            Return Me.parentidField
        End Get
        Set
            Me.parentidField = value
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
    
    Public Property glaccountno() As String
        Get
            Return Me.glaccountnoField
        End Get
        Set
            Me.glaccountnoField = value
        End Set
    End Property
    
    Public Property accountlabel() As String
        Get
            Return Me.accountlabelField
        End Get
        Set
            Me.accountlabelField = value
        End Set
    End Property
    
    Public Property vendtype() As String
        Get
            Return Me.vendtypeField
        End Get
        Set
            Me.vendtypeField = value
        End Set
    End Property
    
    Public Property taxid() As String
        Get
            Return Me.taxidField
        End Get
        Set
            Me.taxidField = value
        End Set
    End Property
    
    Public Property creditlimit() As String
        Get
            Return Me.creditlimitField
        End Get
        Set
            Me.creditlimitField = value
        End Set
    End Property
    
    Public Property paymethod() As String
        Get
            Return Me.paymethodField
        End Get
        Set
            Me.paymethodField = value
        End Set
    End Property
    
    Public Property billingtype() As String
        Get
            Return Me.billingtypeField
        End Get
        Set
            Me.billingtypeField = value
        End Set
    End Property
    
    Public Property vendoraccountno() As String
        Get
            Return Me.vendoraccountnoField
        End Get
        Set
            Me.vendoraccountnoField = value
        End Set
    End Property
    
    Public Property displocacctnocheck() As String
        Get
            Return Me.displocacctnocheckField
        End Get
        Set
            Me.displocacctnocheckField = value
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
    
    Public Property donotcutcheck() As String
        Get
            Return Me.donotcutcheckField
        End Get
        Set
            Me.donotcutcheckField = value
        End Set
    End Property
    
    Public Property comments() As String
        Get
            Return Me.commentsField
        End Get
        Set
            Me.commentsField = value
        End Set
    End Property
    
    Public Property status() As String
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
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
    
    Public Property onetime() As String
        Get
            Return Me.onetimeField
        End Get
        Set
            Me.onetimeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Sent as a child element like the other strings. It has no relation to the externalkey
    ''' attribute used on update and delete, which is an enum flag rather than an identifier.
    ''' </summary>
    Public Property externalid() As String
        Get
            Return Me.externalidField
        End Get
        Set
            Me.externalidField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Although the property and its type share a name, VB resolves the type in the As clause. The
    ''' element is written under the property name primary.
    ''' </summary>
    Public Property primary() As primary
        Get
            Return Me.primaryField
        End Get
        Set
            Me.primaryField = value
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
    
    Public Property payto() As payto
        Get
            Return Me.paytoField
        End Get
        Set
            Me.paytoField = value
        End Set
    End Property
    
    Public Property contactinfo() As contactinfo
        Get
            Return Me.contactinfoField
        End Get
        Set
            Me.contactinfoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlArrayItem makes the serializer emit a contactlist wrapper holding one contactitem element
    ''' per entry. A Nothing array omits the wrapper, while an empty array still writes an empty
    ''' wrapper. Nothing entries inside the array are skipped because IsNullable is False.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("contactitem", IsNullable:=false)>  _
    Public Property contactlist() As contactitem()
        Get
            Return Me.contactlistField
        End Get
        Set
            Me.contactlistField = value
        End Set
    End Property
    
    Public Property name1099() As String
        Get
            Return Me.name1099Field
        End Get
        Set
            Me.name1099Field = value
        End Set
    End Property
    
    Public Property form1099type() As String
        Get
            Return Me.form1099typeField
        End Get
        Set
            Me.form1099typeField = value
        End Set
    End Property
    
    Public Property form1099box() As String
        Get
            Return Me.form1099boxField
        End Get
        Set
            Me.form1099boxField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Uses the same wrapper-and-items layout as contactlist, with each entry written as a
    ''' customfield child inside a customfields element.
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
    
    Public Property paymentnotify() As String
        Get
            Return Me.paymentnotifyField
        End Get
        Set
            Me.paymentnotifyField = value
        End Set
    End Property
    
    Public Property achenabled() As String
        Get
            Return Me.achenabledField
        End Get
        Set
            Me.achenabledField = value
        End Set
    End Property
    
    Public Property wireenabled() As String
        Get
            Return Me.wireenabledField
        End Get
        Set
            Me.wireenabledField = value
        End Set
    End Property
    
    Public Property checkenabled() As String
        Get
            Return Me.checkenabledField
        End Get
        Set
            Me.checkenabledField = value
        End Set
    End Property
    
    Public Property achbankroutingnumber() As String
        Get
            Return Me.achbankroutingnumberField
        End Get
        Set
            Me.achbankroutingnumberField = value
        End Set
    End Property
    
    Public Property achaccountnumber() As String
        Get
            Return Me.achaccountnumberField
        End Get
        Set
            Me.achaccountnumberField = value
        End Set
    End Property
    
    Public Property achaccounttype() As String
        Get
            Return Me.achaccounttypeField
        End Get
        Set
            Me.achaccounttypeField = value
        End Set
    End Property
    
    Public Property achremittancetype() As String
        Get
            Return Me.achremittancetypeField
        End Get
        Set
            Me.achremittancetypeField = value
        End Set
    End Property
    
    Public Property wirebankname() As String
        Get
            Return Me.wirebanknameField
        End Get
        Set
            Me.wirebanknameField = value
        End Set
    End Property
    
    Public Property wirebankroutingnumber() As String
        Get
            Return Me.wirebankroutingnumberField
        End Get
        Set
            Me.wirebankroutingnumberField = value
        End Set
    End Property
    
    Public Property wireaccountnumber() As String
        Get
            Return Me.wireaccountnumberField
        End Get
        Set
            Me.wireaccountnumberField = value
        End Set
    End Property
    
    Public Property wireaccounttype() As String
        Get
            Return Me.wireaccounttypeField
        End Get
        Set
            Me.wireaccounttypeField = value
        End Set
    End Property
    
    Public Property pmplusremittancetype() As String
        Get
            Return Me.pmplusremittancetypeField
        End Get
        Set
            Me.pmplusremittancetypeField = value
        End Set
    End Property
    
    Public Property pmplusemail() As String
        Get
            Return Me.pmplusemailField
        End Get
        Set
            Me.pmplusemailField = value
        End Set
    End Property
    
    Public Property pmplusfax() As String
        Get
            Return Me.pmplusfaxField
        End Get
        Set
            Me.pmplusfaxField = value
        End Set
    End Property
    
    Public Property displaytermdiscount() As String
        Get
            Return Me.displaytermdiscountField
        End Get
        Set
            Me.displaytermdiscountField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Declared near the end, so the visibility element follows the payment and delivery strings in
    ''' the output. It is not grouped with the other nested objects.
    ''' </summary>
    Public Property visibility() As visibility
        Get
            Return Me.visibilityField
        End Get
        Set
            Me.visibilityField = value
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
    
    Public Property mergepaymentreq() As String
        Get
            Return Me.mergepaymentreqField
        End Get
        Set
            Me.mergepaymentreqField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Serialized as an attribute on the create_vendor start tag. XmlSerializer leaves it out
    ''' whenever it equals the DefaultValue, so the attribute appears only after a caller sets a
    ''' different update_vendorIgnoreduplicates member. The attribute text is taken from that enum's
    ''' own definition.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(create_vendorIgnoreduplicates.false)>  _
    Public Property ignoreduplicates() As create_vendorIgnoreduplicates
        Get
            Return Me.ignoreduplicatesField
        End Get
        Set
            Me.ignoreduplicatesField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Partial Public Class update_vendor
    
    ''' <summary>
    ''' The element set matches create_vendor minus onetime and externalid, and vendorid moves to an
    ''' attribute. Only members set to something other than Nothing appear in the update request.
    ''' </summary>
    Private nameField As String
    
    Private parentidField As String
    
    Private termnameField As String
    
    Private glaccountnoField As String
    
    Private accountlabelField As String
    
    Private vendtypeField As String
    
    Private taxidField As String
    
    Private creditlimitField As String
    
    Private paymethodField As String
    
    Private billingtypeField As String
    
    Private vendoraccountnoField As String
    
    Private displocacctnocheckField As String
    
    Private onholdField As String
    
    Private donotcutcheckField As String
    
    Private commentsField As String
    
    ''' <summary>
    ''' An element like any other string here. Setting status on an update changes nothing else in
    ''' this object, and no other member is derived from it.
    ''' </summary>
    Private statusField As String
    
    Private currencyField As String
    
    Private primaryField As primary
    
    Private returntoField As returnto
    
    Private paytoField As payto
    
    Private contactinfoField As contactinfo
    
    Private contactlistField() As contactitem
    
    Private name1099Field As String
    
    Private form1099typeField As String
    
    Private form1099boxField As String
    
    Private customfieldsField() As customfield
    
    Private paymentnotifyField As String
    
    Private achenabledField As String
    
    Private wireenabledField As String
    
    Private checkenabledField As String
    
    Private achbankroutingnumberField As String
    
    Private achaccountnumberField As String
    
    Private achaccounttypeField As String
    
    Private achremittancetypeField As String
    
    Private wirebanknameField As String
    
    Private wirebankroutingnumberField As String
    
    Private wireaccountnumberField As String
    
    Private wireaccounttypeField As String
    
    Private pmplusremittancetypeField As String
    
    Private pmplusemailField As String
    
    Private pmplusfaxField As String
    
    Private displaytermdiscountField As String
    
    Private visibilityField As visibility
    
    Private supdocidField As String
    
    Private mergepaymentreqField As String
    
    ''' <summary>
    ''' Although it is declared after all the elements, this field feeds an attribute. Its position
    ''' has no effect on element order, and the key is written on the update_vendor start tag.
    ''' </summary>
    Private vendoridField As String
    
    ''' <summary>
    ''' Starts at the same value named in the set_nulls DefaultValue attribute. An update built
    ''' without touching it carries no set_nulls attribute at all.
    ''' </summary>
    Private set_nullsField As update_vendorSet_nulls = update_vendorSet_nulls.false
    
    ''' <summary>
    ''' Initialised to match its DefaultValue, just like set_nulls. The attribute is absent unless a
    ''' caller picks another update_vendorExternalkey member.
    ''' </summary>
    Private externalkeyField As update_vendorExternalkey = update_vendorExternalkey.false
    
    ''' <summary>
    ''' Element order here follows declaration order, starting with name rather than vendorid.
    ''' Reordering these properties changes the order of elements in the update XML.
    ''' </summary>
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
        End Set
    End Property
    
    Public Property parentid() As String
        Get
            Return Me.parentidField
        End Get
        Set
            Me.parentidField = value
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
    
    Public Property glaccountno() As String
        Get
            Return Me.glaccountnoField
        End Get
        Set
            Me.glaccountnoField = value
        End Set
    End Property
    
    Public Property accountlabel() As String
        Get
            Return Me.accountlabelField
        End Get
        Set
            Me.accountlabelField = value
        End Set
    End Property
    
    Public Property vendtype() As String
        Get
            Return Me.vendtypeField
        End Get
        Set
            Me.vendtypeField = value
        End Set
    End Property
    
    Public Property taxid() As String
        Get
            Return Me.taxidField
        End Get
        Set
            Me.taxidField = value
        End Set
    End Property
    
    Public Property creditlimit() As String
        Get
            Return Me.creditlimitField
        End Get
        Set
            Me.creditlimitField = value
        End Set
    End Property
    
    Public Property paymethod() As String
        Get
            Return Me.paymethodField
        End Get
        Set
            Me.paymethodField = value
        End Set
    End Property
    
    Public Property billingtype() As String
        Get
            Return Me.billingtypeField
        End Get
        Set
            Me.billingtypeField = value
        End Set
    End Property
    
    Public Property vendoraccountno() As String
        Get
            Return Me.vendoraccountnoField
        End Get
        Set
            Me.vendoraccountnoField = value
        End Set
    End Property
    
    Public Property displocacctnocheck() As String
        Get
            Return Me.displocacctnocheckField
        End Get
        Set
            Me.displocacctnocheckField = value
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
    
    Public Property donotcutcheck() As String
        Get
            Return Me.donotcutcheckField
        End Get
        Set
            Me.donotcutcheckField = value
        End Set
    End Property
    
    Public Property comments() As String
        Get
            Return Me.commentsField
        End Get
        Set
            Me.commentsField = value
        End Set
    End Property
    
    Public Property status() As String
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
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
    
    Public Property primary() As primary
        Get
            Return Me.primaryField
        End Get
        Set
            Me.primaryField = value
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
    
    Public Property payto() As payto
        Get
            Return Me.paytoField
        End Get
        Set
            Me.paytoField = value
        End Set
    End Property
    
    Public Property contactinfo() As contactinfo
        Get
            Return Me.contactinfoField
        End Get
        Set
            Me.contactinfoField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlArrayItemAttribute("contactitem", IsNullable:=false)>  _
    Public Property contactlist() As contactitem()
        Get
            Return Me.contactlistField
        End Get
        Set
            Me.contactlistField = value
        End Set
    End Property
    
    Public Property name1099() As String
        Get
            Return Me.name1099Field
        End Get
        Set
            Me.name1099Field = value
        End Set
    End Property
    
    Public Property form1099type() As String
        Get
            Return Me.form1099typeField
        End Get
        Set
            Me.form1099typeField = value
        End Set
    End Property
    
    Public Property form1099box() As String
        Get
            Return Me.form1099boxField
        End Get
        Set
            Me.form1099boxField = value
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
    
    Public Property paymentnotify() As String
        Get
            Return Me.paymentnotifyField
        End Get
        Set
            Me.paymentnotifyField = value
        End Set
    End Property
    
    Public Property achenabled() As String
        Get
            Return Me.achenabledField
        End Get
        Set
            Me.achenabledField = value
        End Set
    End Property
    
    Public Property wireenabled() As String
        Get
            Return Me.wireenabledField
        End Get
        Set
            Me.wireenabledField = value
        End Set
    End Property
    
    Public Property checkenabled() As String
        Get
            Return Me.checkenabledField
        End Get
        Set
            Me.checkenabledField = value
        End Set
    End Property
    
    Public Property achbankroutingnumber() As String
        Get
            Return Me.achbankroutingnumberField
        End Get
        Set
            Me.achbankroutingnumberField = value
        End Set
    End Property
    
    Public Property achaccountnumber() As String
        Get
            Return Me.achaccountnumberField
        End Get
        Set
            Me.achaccountnumberField = value
        End Set
    End Property
    
    Public Property achaccounttype() As String
        Get
            Return Me.achaccounttypeField
        End Get
        Set
            Me.achaccounttypeField = value
        End Set
    End Property
    
    Public Property achremittancetype() As String
        Get
            Return Me.achremittancetypeField
        End Get
        Set
            Me.achremittancetypeField = value
        End Set
    End Property
    
    Public Property wirebankname() As String
        Get
            Return Me.wirebanknameField
        End Get
        Set
            Me.wirebanknameField = value
        End Set
    End Property
    
    Public Property wirebankroutingnumber() As String
        Get
            Return Me.wirebankroutingnumberField
        End Get
        Set
            Me.wirebankroutingnumberField = value
        End Set
    End Property
    
    Public Property wireaccountnumber() As String
        Get
            Return Me.wireaccountnumberField
        End Get
        Set
            Me.wireaccountnumberField = value
        End Set
    End Property
    
    Public Property wireaccounttype() As String
        Get
            Return Me.wireaccounttypeField
        End Get
        Set
            Me.wireaccounttypeField = value
        End Set
    End Property
    
    Public Property pmplusremittancetype() As String
        Get
            Return Me.pmplusremittancetypeField
        End Get
        Set
            Me.pmplusremittancetypeField = value
        End Set
    End Property
    
    Public Property pmplusemail() As String
        Get
            Return Me.pmplusemailField
        End Get
        Set
            Me.pmplusemailField = value
        End Set
    End Property
    
    Public Property pmplusfax() As String
        Get
            Return Me.pmplusfaxField
        End Get
        Set
            Me.pmplusfaxField = value
        End Set
    End Property
    
    Public Property displaytermdiscount() As String
        Get
            Return Me.displaytermdiscountField
        End Get
        Set
            Me.displaytermdiscountField = value
        End Set
    End Property
    
    Public Property visibility() As visibility
        Get
            Return Me.visibilityField
        End Get
        Set
            Me.visibilityField = value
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
    
    Public Property mergepaymentreq() As String
        Get
            Return Me.mergepaymentreqField
        End Get
        Set
            Me.mergepaymentreqField = value
        End Set
    End Property
    
    ''' <summary>
    ''' This attribute has no DefaultValue, so it is written whenever it is not Nothing. If it is
    ''' left as Nothing, the update element carries no key attribute.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property vendorid() As String
        Get
            Return Me.vendoridField
        End Get
        Set
            Me.vendoridField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written as an attribute only when it differs from the DefaultValue. Both the attribute and
    ''' its default depend on the update_vendorSet_nulls enum, so renaming that enum's members
    ''' changes the emitted text.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(update_vendorSet_nulls.false)>  _
    Public Property set_nulls() As update_vendorSet_nulls
        Get
            Return Me.set_nullsField
        End Get
        Set
            Me.set_nullsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Works the same way as set_nulls: the attribute is omitted at the default value and written
    ''' with the enum member's XML text otherwise.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(update_vendorExternalkey.false)>  _
    Public Property externalkey() As update_vendorExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set
            Me.externalkeyField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Partial Public Class update_vendorvisibility
    
    ''' <summary>
    ''' This class carries only the visibility element plus the key attribute. A caller can
    ''' therefore change visibility without sending, or risking blanking, any other vendor field.
    ''' </summary>
    Private visibilityField As visibility
    
    Private vendoridField As String
    
    Public Property visibility() As visibility
        Get
            Return Me.visibilityField
        End Get
        Set
            Me.visibilityField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Serialized on the update_vendorvisibility start tag. With no default declared, it is emitted
    ''' whenever a key string is set.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property vendorid() As String
        Get
            Return Me.vendoridField
        End Get
        Set
            Me.vendoridField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Partial Public Class delete_vendor
    
    ''' <summary>
    ''' Both members of delete_vendor are attributes. The request is therefore an empty element
    ''' whose start tag holds the key and, when changed from its default, externalkey.
    ''' </summary>
    Private vendoridField As String
    
    ''' <summary>
    ''' The initializer equals the DefaultValue on the property, so a plain delete omits
    ''' externalkey.
    ''' </summary>
    Private externalkeyField As delete_vendorExternalkey = delete_vendorExternalkey.false
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property vendorid() As String
        Get
            Return Me.vendoridField
        End Get
        Set
            Me.vendoridField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Omitted from the XML at its default value and written as an attribute otherwise. When
    ''' reading XML without it, the field keeps its initial value.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(delete_vendorExternalkey.false)>  _
    Public Property externalkey() As delete_vendorExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set
            Me.externalkeyField = value
        End Set
    End Property
End Class

End Namespace
