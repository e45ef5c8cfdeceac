' Defines XmlSerializer-mapped request classes for a receipt and for creating and updating
' checking and savings bank accounts, along with the nested address, financial, check-contact,
' check-layout and visibility shapes that those requests share. No member does any work beyond
' storing a value: each property reads and writes its private backing field, and all behaviour
' comes from the serialization attributes. A caller builds an object graph and passes the root
' object to XmlSerializer. The element and attribute names, the order in which properties are
' declared, and the choice-identifier pairs then decide the XML that is written. Reference-typed
' members left as Nothing are omitted from the output, so an unset property produces a missing
' element rather than an empty one.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace API21
''' <summary>
''' Root shape for a receipt request. Because it is marked both AnonymousType and XmlRoot in the
''' api.v2.1 namespace, the serializer can write it as a document root or as a child element of that
''' namespace. Serializable lets runtime serialization copy the private fields. DebuggerStepThrough
''' makes the debugger skip over the trivial accessors below.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class receipt
    
    ''' <summary>
    ''' Holds a nested object rather than text, so the payment date is written as a child element
    ''' built from paymentdate's own members. Leaving it Nothing drops the element entirely.
    ''' </summary>
    Private paymentdateField As paymentdate
    
    ''' <summary>
    ''' Strings in this class are written exactly as given, with no trimming, formatting or
    ''' validation. Nothing omits the element, while an empty string still writes an empty element.
    ''' </summary>
    Private payeeField As String
    
    ''' <summary>
    ''' Nested object, like paymentdateField. It is serialized from receiveddate's own members, and
    ''' Nothing omits it.
    ''' </summary>
    Private receiveddateField As receiveddate
    
    ''' <summary>
    ''' Plain text is sent verbatim. Whatever spelling the receiving side expects has to be supplied
    ''' by the caller, because nothing here maps or checks it.
    ''' </summary>
    Private paymentmethodField As String
    
    ''' <summary>
    ''' Stored and sent as a string even if it holds digits, so leading zeros and other formatting
    ''' survive unchanged.
    ''' </summary>
    Private undepglaccountnoField As String
    
    Private refidField As String
    
    Private descriptionField As String
    
    ''' <summary>
    ''' Another verbatim string. Its position among the fields matches the property order, which
    ''' determines where the element appears in the output.
    ''' </summary>
    Private supdocidField As String
    
    ''' <summary>
    ''' The currency code is free text here, and no check ties it to the exchange-rate entries held
    ''' in itemsField.
    ''' </summary>
    Private currencyField As String
    
    ''' <summary>
    ''' Each entry must be a String or an exchratedate instance, matching the three element types
    ''' allowed on Items. Any other type makes serialization fail. Position i is interpreted
    ''' together with position i of itemsElementNameField.
    ''' </summary>
    Private itemsField() As Object
    
    ''' <summary>
    ''' Parallel array whose entry i names the element used for Items(i). Both arrays must have the
    ''' same length and stay aligned. A mismatch stops the serializer from writing the choice.
    ''' </summary>
    Private itemsElementNameField() As ItemsChoiceType2
    
    ''' <summary>
    ''' Custom fields are serialized inside a wrapper element; see the attribute on the customfields
    ''' property.
    ''' </summary>
    Private customfieldsField() As customfield
    
    ''' <summary>
    ''' Line items are serialized inside a receiptitems wrapper element, with one lineitem child per
    ''' array entry.
    ''' </summary>
    Private receiptitemsField() As lineitem
    
    ''' <summary>
    ''' Properties are declared in the element order they should have in the XML, so paymentdate is
    ''' written first and receiptitems last. Moving a property changes the element order in the
    ''' output.
    ''' </summary>
    Public Property paymentdate() As paymentdate
        Get
            Return Me.paymentdateField
        End Get
        Set
            Me.paymentdateField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Both accessors store and return the same string reference unchanged. Every scalar property
    ''' in this file follows this pattern.
    ''' </summary>
    Public Property payee() As String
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
    
    Public Property paymentmethod() As String
        Get
            Return Me.paymentmethodField
        End Get
        Set
            Me.paymentmethodField = value
        End Set
    End Property
    
    Public Property undepglaccountno() As String
        Get
            Return Me.undepglaccountnoField
        End Get
        Set
            Me.undepglaccountnoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' An independent string with no tie to any other field, sent only when it is not Nothing.
    ''' </summary>
    Public Property refid() As String
        Get
            Return Me.refidField
        End Get
        Set
            Me.refidField = value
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
    
    ''' <summary>
    ''' Verbatim string. Its element is written between description and currency, following the
    ''' property order.
    ''' </summary>
    Public Property supdocid() As String
        Get
            Return Me.supdocidField
        End Get
        Set
            Me.supdocidField = value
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
    ''' Choice member: exchrate and exchratetype are both String, so the type alone cannot tell the
    ''' serializer which element name to use. It therefore reads ItemsElementName at the same index.
    ''' For example, with Items = {"1.25", d} (d an exchratedate) and ItemsElementName holding the
    ''' exchrate and exchratedate values, the output is an exchrate element containing 1.25 followed
    ''' by an exchratedate element built from d. A Nothing array writes none of the three elements.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("exchrate", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("exchratedate", GetType(exchratedate)),  _
     System.Xml.Serialization.XmlElementAttribute("exchratetype", GetType(String)),  _
     System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemsElementName")>  _
    Public Property Items() As Object()
        Get
            ' Returns the stored array itself, so changing its entries changes what this receipt
            ' will serialize.
            Return Me.itemsField
        End Get
        Set
            ' Keeps the caller's array reference. The parallel ItemsElementName array has to be
            ' set to a matching length separately, and nothing here resizes it.
            Me.itemsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps this array from being written as an element of its own. It is read only
    ''' through the XmlChoiceIdentifier on Items. During deserialization the serializer fills it
    ''' together with Items, so the two arrays still line up by index.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("ItemsElementName"),  _
     System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ItemsElementName() As ItemsChoiceType2()
        Get
            Return Me.itemsElementNameField
        End Get
        Set
            Me.itemsElementNameField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written as a customfields wrapper containing one customfield element per entry. A Nothing
    ''' array omits the wrapper, and an empty array writes an empty wrapper.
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
    ''' Same wrapper pattern as customfields: a receiptitems element containing lineitem children,
    ''' in array order.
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
''' Request shape for creating a checking account. It carries the full set of bank details, two
''' service-charge/interest choice pairs, check printing settings, ACH values and visibility. Every
''' member is optional to the serializer, and anything left as Nothing is simply not sent.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class create_checkingaccount
    
    ''' <summary>
    ''' In this create shape the account id is a child element. In the update classes the same id
    ''' becomes an attribute on the root tag.
    ''' </summary>
    Private bankaccountidField As String
    
    Private bankaccountnoField As String
    
    Private locationidField As String
    
    Private banknameField As String
    
    Private routingnoField As String
    
    Private branchidField As String
    
    Private phoneField As String
    
    Private currencyField As String
    
    ''' <summary>
    ''' Uses the shared mailaddress class. It is written as a mailaddress child element holding the
    ''' address lines, and Nothing omits the whole block.
    ''' </summary>
    Private mailaddressField As mailaddress
    
    Private statusField As String
    
    ''' <summary>
    ''' Kept as text rather than a Boolean, so the caller decides the exact literal sent.
    ''' </summary>
    Private disableietField As String
    
    ''' <summary>
    ''' A nested financialdata object carrying the reconciliation mode and journal values. Nothing
    ''' omits it.
    ''' </summary>
    Private financialdataField As financialdata
    
    Private glaccountnoField As String
    
    ''' <summary>
    ''' Holds the single value for whichever service-charge element itemElementNameField selects.
    ''' </summary>
    Private itemField As String
    
    ''' <summary>
    ''' Scalar selector for Item. Its initial value is the enum's zero member, so a caller that sets
    ''' Item without setting this field gets whichever element that member names.
    ''' </summary>
    Private itemElementNameField As ItemChoiceType2
    
    ''' <summary>
    ''' Holds the single value for whichever interest-earned element item1ElementNameField selects.
    ''' </summary>
    Private item1Field As String
    
    ''' <summary>
    ''' Scalar selector for Item1. It uses its own enum type, distinct from ItemChoiceType2, even
    ''' though the pattern is the same.
    ''' </summary>
    Private item1ElementNameField As Item1ChoiceType
    
    Private departmentidField As String
    
    ''' <summary>
    ''' Nested contact block for check printing. It contains another mailaddress, so the address
    ''' class appears at two depths within this request.
    ''' </summary>
    Private checkinfocontactField As checkinfocontact
    
    ''' <summary>
    ''' Nested layout block. All of its settings are strings.
    ''' </summary>
    Private checklayoutField As checklayout
    
    ''' <summary>
    ''' The next check number is held as a string, so it is sent exactly as typed, with no
    ''' arithmetic or padding applied here.
    ''' </summary>
    Private nextcheckField As String
    
    ''' <summary>
    ''' Another text flag. Whatever value is placed here is written unchanged, and it does not
    ''' control whether the ACH fields below get sent. Each of those is sent whenever it is
    ''' non-Nothing.
    ''' </summary>
    Private achenabledField As String
    
    Private achbankidField As String
    
    Private companynameField As String
    
    Private companyidentificationField As String
    
    Private financialinstitutionField As String
    
    Private descriptionField As String
    
    Private discretionarydataField As String
    
    Private userecommendedsetupField As String
    
    Private serviceclasscodeField As String
    
    Private batchidField As String
    
    ''' <summary>
    ''' Sequence-style values such as this one and docnumberseq are plain strings, and this class
    ''' neither generates nor increments them.
    ''' </summary>
    Private tracenumberseqField As String
    
    Private usetracenumberField As String
    
    Private docnumberseqField As String
    
    ''' <summary>
    ''' The visibility block holds a type string plus lists of restricted locations and departments.
    ''' Nothing omits the block.
    ''' </summary>
    Private visibilityField As visibility
    
    ''' <summary>
    ''' The property order from bankaccountid down to visibility fixes the element order in the
    ''' serialized request.
    ''' </summary>
    Public Property bankaccountid() As String
        Get
            Return Me.bankaccountidField
        End Get
        Set
            Me.bankaccountidField = value
        End Set
    End Property
    
    Public Property bankaccountno() As String
        Get
            Return Me.bankaccountnoField
        End Get
        Set
            Me.bankaccountnoField = value
        End Set
    End Property
    
    Public Property locationid() As String
        Get
            Return Me.locationidField
        End Get
        Set
            Me.locationidField = value
        End Set
    End Property
    
    Public Property bankname() As String
        Get
            Return Me.banknameField
        End Get
        Set
            Me.banknameField = value
        End Set
    End Property
    
    Public Property routingno() As String
        Get
            Return Me.routingnoField
        End Get
        Set
            Me.routingnoField = value
        End Set
    End Property
    
    Public Property branchid() As String
        Get
            Return Me.branchidField
        End Get
        Set
            Me.branchidField = value
        End Set
    End Property
    
    Public Property phone() As String
        Get
            Return Me.phoneField
        End Get
        Set
            Me.phoneField = value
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
    ''' Returns the shared address object by reference. Editing its members after assignment changes
    ''' what this account serializes.
    ''' </summary>
    Public Property mailaddress() As mailaddress
        Get
            Return Me.mailaddressField
        End Get
        Set
            Me.mailaddressField = value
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
    
    Public Property disableiet() As String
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
    
    Public Property glaccountno() As String
        Get
            Return Me.glaccountnoField
        End Get
        Set
            Me.glaccountnoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Choice member with two String alternatives, servicechargeaccountlabel and
    ''' servicechargeglaccount. Only one of them can be sent per object. For example, Item = "4000"
    ''' with ItemElementName set to the servicechargeglaccount value writes a servicechargeglaccount
    ''' element containing 4000 and no label element. A Nothing Item writes neither.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("servicechargeaccountlabel", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("servicechargeglaccount", GetType(String)),  _
     System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>  _
    Public Property Item() As String
        Get
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Ignored as an element. The serializer consults it only to name the element for Item, and on
    ''' reading it records which of the two elements was present.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ItemElementName() As ItemChoiceType2
        Get
            Return Me.itemElementNameField
        End Get
        Set
            Me.itemElementNameField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Second, independent choice: interestearnedaccountlabel or interestearnedglaccount, selected
    ''' by Item1ElementName. It works exactly like Item and its selector.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("interestearnedaccountlabel", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("interestearnedglaccount", GetType(String)),  _
     System.Xml.Serialization.XmlChoiceIdentifierAttribute("Item1ElementName")>  _
    Public Property Item1() As String
        Get
            Return Me.item1Field
        End Get
        Set
            Me.item1Field = value
        End Set
    End Property
    
    ''' <summary>
    ''' Selector for Item1. It is separate from ItemElementName, so the service-charge and interest
    ''' choices can use different forms.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property Item1ElementName() As Item1ChoiceType
        Get
            Return Me.item1ElementNameField
        End Get
        Set
            Me.item1ElementNameField = value
        End Set
    End Property
    
    Public Property departmentid() As String
        Get
            Return Me.departmentidField
        End Get
        Set
            Me.departmentidField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Returns the nested contact object. Nothing omits the checkinfocontact element and its nested
    ''' address.
    ''' </summary>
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
    
    Public Property nextcheck() As String
        Get
            Return Me.nextcheckField
        End Get
        Set
            Me.nextcheckField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The ACH block from here through docnumberseq is written element by element in this order.
    ''' Each element appears only when its string is non-Nothing.
    ''' </summary>
    Public Property achenabled() As String
        Get
            Return Me.achenabledField
        End Get
        Set
            Me.achenabledField = value
        End Set
    End Property
    
    Public Property achbankid() As String
        Get
            Return Me.achbankidField
        End Get
        Set
            Me.achbankidField = value
        End Set
    End Property
    
    Public Property companyname() As String
        Get
            Return Me.companynameField
        End Get
        Set
            Me.companynameField = value
        End Set
    End Property
    
    Public Property companyidentification() As String
        Get
            Return Me.companyidentificationField
        End Get
        Set
            Me.companyidentificationField = value
        End Set
    End Property
    
    Public Property financialinstitution() As String
        Get
            Return Me.financialinstitutionField
        End Get
        Set
            Me.financialinstitutionField = value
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
    
    Public Property discretionarydata() As String
        Get
            Return Me.discretionarydataField
        End Get
        Set
            Me.discretionarydataField = value
        End Set
    End Property
    
    Public Property userecommendedsetup() As String
        Get
            Return Me.userecommendedsetupField
        End Get
        Set
            Me.userecommendedsetupField = value
        End Set
    End Property
    
    Public Property serviceclasscode() As String
        Get
            Return Me.serviceclasscodeField
        End Get
        Set
            Me.serviceclasscodeField = value
        End Set
    End Property
    
    Public Property batchid() As String
        Get
            Return Me.batchidField
        End Get
        Set
            Me.batchidField = value
        End Set
    End Property
    
    Public Property tracenumberseq() As String
        Get
            Return Me.tracenumberseqField
        End Get
        Set
            Me.tracenumberseqField = value
        End Set
    End Property
    
    Public Property usetracenumber() As String
        Get
            Return Me.usetracenumberField
        End Get
        Set
            Me.usetracenumberField = value
        End Set
    End Property
    
    Public Property docnumberseq() As String
        Get
            Return Me.docnumberseqField
        End Get
        Set
            Me.docnumberseqField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The last element of the create request. The visibility object's restricted lists are written
    ''' as wrapped arrays.
    ''' </summary>
    Public Property visibility() As visibility
        Get
            Return Me.visibilityField
        End Get
        Set
            Me.visibilityField = value
        End Set
    End Property
End Class

''' <summary>
''' Address shape reused by the account classes and by checkinfocontact. As a root or a child, it
''' writes its seven optional string elements in declaration order.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class mailaddress
    
    ''' <summary>
    ''' The two address lines are independent strings. Neither is required for the other to be sent.
    ''' </summary>
    Private address1Field As String
    
    Private address2Field As String
    
    Private cityField As String
    
    Private stateField As String
    
    Private zipField As String
    
    ''' <summary>
    ''' The country name and the ISO country code below are stored separately, and nothing in this
    ''' class keeps them consistent with each other.
    ''' </summary>
    Private countryField As String
    
    Private isocountrycodeField As String
    
    Public Property address1() As String
        Get
            Return Me.address1Field
        End Get
        Set
            Me.address1Field = value
        End Set
    End Property
    
    Public Property address2() As String
        Get
            Return Me.address2Field
        End Get
        Set
            Me.address2Field = value
        End Set
    End Property
    
    Public Property city() As String
        Get
            Return Me.cityField
        End Get
        Set
            Me.cityField = value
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
    
    Public Property zip() As String
        Get
            Return Me.zipField
        End Get
        Set
            Me.zipField = value
        End Set
    End Property
    
    Public Property country() As String
        Get
            Return Me.countryField
        End Get
        Set
            Me.countryField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written after country because of the property order. Sending one without the other is
    ''' possible, since each is omitted only when it is Nothing.
    ''' </summary>
    Public Property isocountrycode() As String
        Get
            Return Me.isocountrycodeField
        End Get
        Set
            Me.isocountrycodeField = value
        End Set
    End Property
End Class

''' <summary>
''' Small nested shape with three string settings, a reconciliation mode and two journal values,
''' written in that order.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class financialdata
    
    ''' <summary>
    ''' The reconciliation mode is free text, sent exactly as supplied.
    ''' </summary>
    Private reconmodeField As String
    
    ''' <summary>
    ''' The AP and AR journal values are independent strings. Either can be left Nothing without
    ''' affecting the other.
    ''' </summary>
    Private apjournalField As String
    
    Private arjournalField As String
    
    Public Property reconmode() As String
        Get
            Return Me.reconmodeField
        End Get
        Set
            Me.reconmodeField = value
        End Set
    End Property
    
    Public Property apjournal() As String
        Get
            Return Me.apjournalField
        End Get
        Set
            Me.apjournalField = value
        End Set
    End Property
    
    Public Property arjournal() As String
        Get
            Return Me.arjournalField
        End Get
        Set
            Me.arjournalField = value
        End Set
    End Property
End Class

''' <summary>
''' Contact block used for check printing. It nests a mailaddress, so a check contact's address
''' serializes with the same element names as the account's own address.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class checkinfocontact
    
    Private companynameField As String
    
    Private contactnameField As String
    
    ''' <summary>
    ''' The nested address is a separate object from the account's mailaddressField. Assigning the
    ''' same instance to both makes later edits appear in both places.
    ''' </summary>
    Private mailaddressField As mailaddress
    
    Private phone1Field As String
    
    Public Property companyname() As String
        Get
            Return Me.companynameField
        End Get
        Set
            Me.companynameField = value
        End Set
    End Property
    
    Public Property contactname() As String
        Get
            Return Me.contactnameField
        End Get
        Set
            Me.contactnameField = value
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
    
    Public Property phone1() As String
        Get
            Return Me.phone1Field
        End Get
        Set
            Me.phone1Field = value
        End Set
    End Property
End Class

''' <summary>
''' Check layout settings. Every member is a string, including ones that hold lengths or counts, so
''' the caller supplies the exact text to send.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class checklayout
    
    Private dfltcnyaddrField As String
    
    Private checkprintformatField As String
    
    Private checkpaperformatField As String
    
    ''' <summary>
    ''' String-typed like its siblings. Values that look numeric, boolean or like amounts are not
    ''' parsed or checked here.
    ''' </summary>
    Private sigline2amountField As String
    
    Private printlineitemsField As String
    
    Private bankacctalignField As String
    
    ''' <summary>
    ''' The count of spaces is kept as text, so for example "3" is sent as the characters 3 and is
    ''' not converted to a number.
    ''' </summary>
    Private spacestoappendField As String
    
    ''' <summary>
    ''' The check number length is also text. A value such as "8" is written unchanged.
    ''' </summary>
    Private checknolengthField As String
    
    ''' <summary>
    ''' The void text is written verbatim, and an empty string still produces an empty element.
    ''' </summary>
    Private voidtextField As String
    
    Public Property dfltcnyaddr() As String
        Get
            Return Me.dfltcnyaddrField
        End Get
        Set
            Me.dfltcnyaddrField = value
        End Set
    End Property
    
    Public Property checkprintformat() As String
        Get
            Return Me.checkprintformatField
        End Get
        Set
            Me.checkprintformatField = value
        End Set
    End Property
    
    Public Property checkpaperformat() As String
        Get
            Return Me.checkpaperformatField
        End Get
        Set
            Me.checkpaperformatField = value
        End Set
    End Property
    
    Public Property sigline2amount() As String
        Get
            Return Me.sigline2amountField
        End Get
        Set
            Me.sigline2amountField = value
        End Set
    End Property
    
    Public Property printlineitems() As String
        Get
            Return Me.printlineitemsField
        End Get
        Set
            Me.printlineitemsField = value
        End Set
    End Property
    
    Public Property bankacctalign() As String
        Get
            Return Me.bankacctalignField
        End Get
        Set
            Me.bankacctalignField = value
        End Set
    End Property
    
    Public Property spacestoappend() As String
        Get
            Return Me.spacestoappendField
        End Get
        Set
            Me.spacestoappendField = value
        End Set
    End Property
    
    Public Property checknolength() As String
        Get
            Return Me.checknolengthField
        End Get
        Set
            Me.checknolengthField = value
        End Set
    End Property
    
    Public Property voidtext() As String
        Get
            Return Me.voidtextField
        End Get
        Set
            Me.voidtextField = value
        End Set
    End Property
End Class

''' <summary>
''' Visibility shape: a type string followed by two optional wrapped lists. The lists are
''' independent of each other and of visibility_type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class visibility
    
    Private visibility_typeField As String
    
    ''' <summary>
    ''' String array serialized inside a restricted_locs wrapper, one locationid element per entry.
    ''' </summary>
    Private restricted_locsField() As String
    
    ''' <summary>
    ''' String array serialized inside a restricted_depts wrapper, one departmentid element per
    ''' entry.
    ''' </summary>
    Private restricted_deptsField() As String
    
    Public Property visibility_type() As String
        Get
            Return Me.visibility_typeField
        End Get
        Set
            Me.visibility_typeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' For example, restricted_locs = {"L1", "L2"} writes a restricted_locs element containing two
    ''' locationid elements, L1 then L2. An empty array writes an empty wrapper, and Nothing writes
    ''' no wrapper.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("locationid", GetType(String), IsNullable:=false)>  _
    Public Property restricted_locs() As String()
        Get
            Return Me.restricted_locsField
        End Get
        Set
            Me.restricted_locsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Same pattern as restricted_locs, but each entry is wrapped in a departmentid element inside
    ''' restricted_depts.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("departmentid", GetType(String), IsNullable:=false)>  _
    Public Property restricted_depts() As String()
        Get
            Return Me.restricted_deptsField
        End Get
        Set
            Me.restricted_deptsField = value
        End Set
    End Property
End Class

''' <summary>
''' Request shape for creating a savings account. It has the same leading members as
''' create_checkingaccount, through the two choice pairs and departmentid, then goes straight to
''' visibility with no check, layout or ACH members.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class create_savingsaccount
    
    Private bankaccountidField As String
    
    Private bankaccountnoField As String
    
    Private locationidField As String
    
    Private banknameField As String
    
    Private routingnoField As String
    
    Private branchidField As String
    
    Private phoneField As String
    
    Private currencyField As String
    
    Private mailaddressField As mailaddress
    
    Private statusField As String
    
    Private disableietField As String
    
    Private financialdataField As financialdata
    
    ''' <summary>
    ''' This class and create_checkingaccount both send the GL account number as an element. Neither
    ''' update class has this member.
    ''' </summary>
    Private glaccountnoField As String
    
    Private itemField As String
    
    ''' <summary>
    ''' Selector typed with ItemChoiceType3, an enum distinct from the checking classes' selector
    ''' types. A value copied from another class has to be converted, because the types do not
    ''' interchange.
    ''' </summary>
    Private itemElementNameField As ItemChoiceType3
    
    Private item1Field As String
    
    ''' <summary>
    ''' Item1ChoiceType1 is likewise specific to this class.
    ''' </summary>
    Private item1ElementNameField As Item1ChoiceType1
    
    Private departmentidField As String
    
    Private visibilityField As visibility
    
    Public Property bankaccountid() As String
        Get
            Return Me.bankaccountidField
        End Get
        Set
            Me.bankaccountidField = value
        End Set
    End Property
    
    Public Property bankaccountno() As String
        Get
            Return Me.bankaccountnoField
        End Get
        Set
            Me.bankaccountnoField = value
        End Set
    End Property
    
    Public Property locationid() As String
        Get
            Return Me.locationidField
        End Get
        Set
            Me.locationidField = value
        End Set
    End Property
    
    Public Property bankname() As String
        Get
            Return Me.banknameField
        End Get
        Set
            Me.banknameField = value
        End Set
    End Property
    
    Public Property routingno() As String
        Get
            Return Me.routingnoField
        End Get
        Set
            Me.routingnoField = value
        End Set
    End Property
    
    Public Property branchid() As String
        Get
            Return Me.branchidField
        End Get
        Set
            Me.branchidField = value
        End Set
    End Property
    
    Public Property phone() As String
        Get
            Return Me.phoneField
        End Get
        Set
            Me.phoneField = value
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
    
    Public Property mailaddress() As mailaddress
        Get
            Return Me.mailaddressField
        End Get
        Set
            Me.mailaddressField = value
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
    
    Public Property disableiet() As String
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
    
    Public Property glaccountno() As String
        Get
            Return Me.glaccountnoField
        End Get
        Set
            Me.glaccountnoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Same service-charge choice as the checking class. Only the element chosen by ItemElementName
    ''' is written, for example a servicechargeaccountlabel element when that value is selected.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("servicechargeaccountlabel", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("servicechargeglaccount", GetType(String)),  _
     System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>  _
    Public Property Item() As String
        Get
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ItemElementName() As ItemChoiceType3
        Get
            Return Me.itemElementNameField
        End Get
        Set
            Me.itemElementNameField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Interest-earned choice. Item1 is written under the element name picked by Item1ElementName,
    ''' and a Nothing Item1 writes nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("interestearnedaccountlabel", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("interestearnedglaccount", GetType(String)),  _
     System.Xml.Serialization.XmlChoiceIdentifierAttribute("Item1ElementName")>  _
    Public Property Item1() As String
        Get
            Return Me.item1Field
        End Get
        Set
            Me.item1Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property Item1ElementName() As Item1ChoiceType1
        Get
            Return Me.item1ElementNameField
        End Get
        Set
            Me.item1ElementNameField = value
        End Set
    End Property
    
    Public Property departmentid() As String
        Get
            Return Me.departmentidField
        End Get
        Set
            Me.departmentidField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The last member, so visibility is written after departmentid.
    ''' </summary>
    Public Property visibility() As visibility
        Get
            Return Me.visibilityField
        End Get
        Set
            Me.visibilityField = value
        End Set
    End Property
End Class

''' <summary>
''' Update request for a checking account. It carries the same optional elements as the create
''' shape, without glaccountno, and adds three XML attributes on its root tag: bankaccountid,
''' set_nulls and externalkey.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class update_checkingaccount
    
    Private bankaccountnoField As String
    
    Private locationidField As String
    
    Private banknameField As String
    
    Private routingnoField As String
    
    Private branchidField As String
    
    Private phoneField As String
    
    Private currencyField As String
    
    Private mailaddressField As mailaddress
    
    Private statusField As String
    
    Private disableietField As String
    
    Private financialdataField As financialdata
    
    Private itemField As String
    
    Private itemElementNameField As ItemChoiceType4
    
    Private item1Field As String
    
    Private item1ElementNameField As Item1ChoiceType2
    
    Private departmentidField As String
    
    Private checkinfocontactField As checkinfocontact
    
    Private checklayoutField As checklayout
    
    Private nextcheckField As String
    
    Private achenabledField As String
    
    Private achbankidField As String
    
    Private companynameField As String
    
    Private companyidentificationField As String
    
    Private financialinstitutionField As String
    
    Private descriptionField As String
    
    Private discretionarydataField As String
    
    Private userecommendedsetupField As String
    
    Private serviceclasscodeField As String
    
    Private batchidField As String
    
    Private tracenumberseqField As String
    
    Private usetracenumberField As String
    
    Private docnumberseqField As String
    
    Private visibilityField As visibility
    
    ''' <summary>
    ''' Declared near the end, but because it maps to an attribute it is written on the start tag
    ''' whatever its position among the elements.
    ''' </summary>
    Private bankaccountidField As String
    
    ''' <summary>
    ''' Initialized to the same [false] value named in the property's DefaultValue attribute. On
    ''' reading, a missing attribute leaves this value in place, which keeps the default consistent
    ''' both ways.
    ''' </summary>
    Private set_nullsField As update_checkingaccountSet_nulls = update_checkingaccountSet_nulls.[false]
    
    ''' <summary>
    ''' Same initializer pattern as set_nullsField, matching the DefaultValue on externalkey.
    ''' </summary>
    Private externalkeyField As update_checkingaccountExternalkey = update_checkingaccountExternalkey.[false]
    
    ''' <summary>
    ''' Element properties start here, in the order they are written. Unlike create_checkingaccount,
    ''' the account id is not among them.
    ''' </summary>
    Public Property bankaccountno() As String
        Get
            Return Me.bankaccountnoField
        End Get
        Set
            Me.bankaccountnoField = value
        End Set
    End Property
    
    Public Property locationid() As String
        Get
            Return Me.locationidField
        End Get
        Set
            Me.locationidField = value
        End Set
    End Property
    
    Public Property bankname() As String
        Get
            Return Me.banknameField
        End Get
        Set
            Me.banknameField = value
        End Set
    End Property
    
    Public Property routingno() As String
        Get
            Return Me.routingnoField
        End Get
        Set
            Me.routingnoField = value
        End Set
    End Property
    
    Public Property branchid() As String
        Get
            Return Me.branchidField
        End Get
        Set
            Me.branchidField = value
        End Set
    End Property
    
    Public Property phone() As String
        Get
            Return Me.phoneField
        End Get
        Set
            Me.phoneField = value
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
    
    Public Property mailaddress() As mailaddress
        Get
            Return Me.mailaddressField
        End Get
        Set
            Me.mailaddressField = value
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
    
    Public Property disableiet() As String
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
    
    ''' <summary>
    ''' Choice member as in the create shape, but its selector is ItemChoiceType4. Setting Item to
    ''' "4000" with the servicechargeglaccount selector writes only that one element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("servicechargeaccountlabel", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("servicechargeglaccount", GetType(String)),  _
     System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>  _
    Public Property Item() As String
        Get
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ItemElementName() As ItemChoiceType4
        Get
            Return Me.itemElementNameField
        End Get
        Set
            Me.itemElementNameField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Interest-earned choice. It is independent of Item, and its selector is typed
    ''' Item1ChoiceType2.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("interestearnedaccountlabel", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("interestearnedglaccount", GetType(String)),  _
     System.Xml.Serialization.XmlChoiceIdentifierAttribute("Item1ElementName")>  _
    Public Property Item1() As String
        Get
            Return Me.item1Field
        End Get
        Set
            Me.item1Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property Item1ElementName() As Item1ChoiceType2
        Get
            Return Me.item1ElementNameField
        End Get
        Set
            Me.item1ElementNameField = value
        End Set
    End Property
    
    Public Property departmentid() As String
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
    
    Public Property nextcheck() As String
        Get
            Return Me.nextcheckField
        End Get
        Set
            Me.nextcheckField = value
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
    
    Public Property achbankid() As String
        Get
            Return Me.achbankidField
        End Get
        Set
            Me.achbankidField = value
        End Set
    End Property
    
    Public Property companyname() As String
        Get
            Return Me.companynameField
        End Get
        Set
            Me.companynameField = value
        End Set
    End Property
    
    Public Property companyidentification() As String
        Get
            Return Me.companyidentificationField
        End Get
        Set
            Me.companyidentificationField = value
        End Set
    End Property
    
    Public Property financialinstitution() As String
        Get
            Return Me.financialinstitutionField
        End Get
        Set
            Me.financialinstitutionField = value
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
    
    Public Property discretionarydata() As String
        Get
            Return Me.discretionarydataField
        End Get
        Set
            Me.discretionarydataField = value
        End Set
    End Property
    
    Public Property userecommendedsetup() As String
        Get
            Return Me.userecommendedsetupField
        End Get
        Set
            Me.userecommendedsetupField = value
        End Set
    End Property
    
    Public Property serviceclasscode() As String
        Get
            Return Me.serviceclasscodeField
        End Get
        Set
            Me.serviceclasscodeField = value
        End Set
    End Property
    
    Public Property batchid() As String
        Get
            Return Me.batchidField
        End Get
        Set
            Me.batchidField = value
        End Set
    End Property
    
    Public Property tracenumberseq() As String
        Get
            Return Me.tracenumberseqField
        End Get
        Set
            Me.tracenumberseqField = value
        End Set
    End Property
    
    Public Property usetracenumber() As String
        Get
            Return Me.usetracenumberField
        End Get
        Set
            Me.usetracenumberField = value
        End Set
    End Property
    
    Public Property docnumberseq() As String
        Get
            Return Me.docnumberseqField
        End Get
        Set
            Me.docnumberseqField = value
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
    
    ''' <summary>
    ''' Written as a bankaccountid attribute on the update element rather than as a child element.
    ''' Nothing leaves the attribute off entirely.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property bankaccountid() As String
        Get
            Return Me.bankaccountidField
        End Get
        Set
            Me.bankaccountidField = value
        End Set
    End Property
    
    ''' <summary>
    ''' With DefaultValue set to [false], the serializer omits the attribute while the value equals
    ''' [false], so set_nulls appears in the XML only after it is changed to another enum value.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(update_checkingaccountSet_nulls.[false])>  _
    Public Property set_nulls() As update_checkingaccountSet_nulls
        Get
            Return Me.set_nullsField
        End Get
        Set
            Me.set_nullsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Same DefaultValue rule: externalkey is written only when it differs from [false], and
    ''' reading a tag without it leaves the initializer's [false].
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(update_checkingaccountExternalkey.[false])>  _
    Public Property externalkey() As update_checkingaccountExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set
            Me.externalkeyField = value
        End Set
    End Property
End Class

''' <summary>
''' Update request for a savings account. It is the savings create shape without glaccountno, and it
''' sends bankaccountid, set_nulls and externalkey as attributes on its root tag.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class update_savingsaccount
    
    Private bankaccountnoField As String
    
    Private locationidField As String
    
    Private banknameField As String
    
    Private routingnoField As String
    
    Private branchidField As String
    
    Private phoneField As String
    
    Private currencyField As String
    
    Private mailaddressField As mailaddress
    
    Private statusField As String
    
    Private disableietField As String
    
    Private financialdataField As financialdata
    
    Private itemField As String
    
    ''' <summary>
    ''' Selector typed ItemChoiceType5, a separate enum from the one in every other class in this
    ''' file.
    ''' </summary>
    Private itemElementNameField As ItemChoiceType5
    
    Private item1Field As String
    
    ''' <summary>
    ''' Selector typed Item1ChoiceType3, specific to this class.
    ''' </summary>
    Private item1ElementNameField As Item1ChoiceType3
    
    Private departmentidField As String
    
    Private visibilityField As visibility
    
    ''' <summary>
    ''' Backing field for the bankaccountid attribute. It is declared after the element fields, but
    ''' that does not affect where an attribute is written.
    ''' </summary>
    Private bankaccountidField As String
    
    ''' <summary>
    ''' Starts as [false], which matches the DefaultValue on set_nulls, so a new object writes no
    ''' set_nulls attribute.
    ''' </summary>
    Private set_nullsField As update_savingsaccountSet_nulls = update_savingsaccountSet_nulls.[false]
    
    ''' <summary>
    ''' Starts as [false] to match the externalkey DefaultValue, so the attribute is omitted until
    ''' it is changed.
    ''' </summary>
    Private externalkeyField As update_savingsaccountExternalkey = update_savingsaccountExternalkey.[false]
    
    Public Property bankaccountno() As String
        Get
            Return Me.bankaccountnoField
        End Get
        Set
            Me.bankaccountnoField = value
        End Set
    End Property
    
    Public Property locationid() As String
        Get
            Return Me.locationidField
        End Get
        Set
            Me.locationidField = value
        End Set
    End Property
    
    Public Property bankname() As String
        Get
            Return Me.banknameField
        End Get
        Set
            Me.banknameField = value
        End Set
    End Property
    
    Public Property routingno() As String
        Get
            Return Me.routingnoField
        End Get
        Set
            Me.routingnoField = value
        End Set
    End Property
    
    Public Property branchid() As String
        Get
            Return Me.branchidField
        End Get
        Set
            Me.branchidField = value
        End Set
    End Property
    
    Public Property phone() As String
        Get
            Return Me.phoneField
        End Get
        Set
            Me.phoneField = value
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
    
    Public Property mailaddress() As mailaddress
        Get
            Return Me.mailaddressField
        End Get
        Set
            Me.mailaddressField = value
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
    
    Public Property disableiet() As String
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
    
    ''' <summary>
    ''' Service-charge choice. Only one of the two string elements is written, named by
    ''' ItemElementName.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("servicechargeaccountlabel", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("servicechargeglaccount", GetType(String)),  _
     System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>  _
    Public Property Item() As String
        Get
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ItemElementName() As ItemChoiceType5
        Get
            Return Me.itemElementNameField
        End Get
        Set
            Me.itemElementNameField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Interest-earned choice. Only one of the two string elements is written, named by
    ''' Item1ElementName.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("interestearnedaccountlabel", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("interestearnedglaccount", GetType(String)),  _
     System.Xml.Serialization.XmlChoiceIdentifierAttribute("Item1ElementName")>  _
    Public Property Item1() As String
        Get
            Return Me.item1Field
        End Get
        Set
            Me.item1Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property Item1ElementName() As Item1ChoiceType3
        Get
            Return Me.item1ElementNameField
        End Get
        Set
            Me.item1ElementNameField = value
        End Set
    End Property
    
    Public Property departmentid() As String
        Get
            Return Me.departmentidField
        End Get
        Set
            Me.departmentidField = value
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
    
    ''' <summary>
    ''' Mapped to an attribute on the start tag. An update that needs the account id set must assign
    ''' it here, because no element form of the id exists in this class.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property bankaccountid() As String
        Get
            Return Me.bankaccountidField
        End Get
        Set
            Me.bankaccountidField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Omitted from the output while it equals [false]. Setting any other member of
    ''' update_savingsaccountSet_nulls makes the attribute appear.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(update_savingsaccountSet_nulls.[false])>  _
    Public Property set_nulls() As update_savingsaccountSet_nulls
        Get
            Return Me.set_nullsField
        End Get
        Set
            Me.set_nullsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The externalkey attribute is written only when its value differs from the [false] default
    ''' declared here.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(update_savingsaccountExternalkey.[false])>  _
    Public Property externalkey() As update_savingsaccountExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set
            Me.externalkeyField = value
        End Set
    End Property
End Class

End Namespace
