' Maps receivables account labels, payments and payment batches, expense reports and expense
' types, a receivables aging query, and payable and receivable terms onto XML through
' System.Xml.Serialization. Each class can be serialized as a root element named after the class,
' in no namespace. Public properties without an attribute mapping become child elements named
' after the property, written in declaration order; properties marked XmlAttribute are written on
' the element itself. A caller fills an object graph and passes it to an XmlSerializer, and the
' batch classes hold arrays of the single-record classes, so create_arpayment, apply_arpayment and
' create_expensereport objects can also appear nested inside a batch element. Accessors only store
' and return values, so mismatches surface only during serialization, and instances share no
' state.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace API30

    ''' <summary>
    ''' Serializes as a standalone create_araccountlabel element whose seven typed properties become
    ''' optional child elements, with ignoreduplicates as the only attribute. A property left
    ''' Nothing is omitted rather than written as an empty element, so a partly filled object
    ''' produces only the children that were set. The label is sent here as a child element, whereas
    ''' the update and delete forms below carry it as a plain string attribute.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
     System.Xml.Serialization.XmlRootAttribute(Namespace:="", IsNullable:=False)>  _
    Public Class create_araccountlabel

        ''' <summary>
        ''' Each backing field serves exactly one property. The serializer reads the properties, not
        ''' the fields, so the field names never appear in the XML.
        ''' </summary>
        Private glaccountnoField As glaccountno

        ''' <summary>
        ''' Typed as the accountlabel class, so the label becomes a nested element whose content is
        ''' set by that type's own mapping. Compare the String attribute with the same name on
        ''' update_araccountlabel.
        ''' </summary>
        Private accountlabelField As accountlabel

        Private descriptionField As description

        Private offsetglaccountnoField As offsetglaccountno

        Private statusField As status

        Private externalidField As externalid

        Private taxcodeField As taxcode

        ''' <summary>
        ''' Starts at the enum member named false, which is the same value named in the property's
        ''' DefaultValue. XmlSerializer writes the attribute only when the value differs from that
        ''' default, so an untouched object emits no ignoreduplicates attribute. Reading XML that
        ''' lacks the attribute leaves this initial value in place.
        ''' </summary>
        Private ignoreduplicatesField As create_araccountlabelIgnoreduplicates = create_araccountlabelIgnoreduplicates.false

        ''' <summary>
        ''' Written as the first child, glaccountno. The setter accepts Nothing, which simply drops
        ''' the element from the output.
        ''' </summary>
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

        Public Property description() As description
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property

        Public Property offsetglaccountno() As offsetglaccountno
            Get
                Return Me.offsetglaccountnoField
            End Get
            Set
                Me.offsetglaccountnoField = value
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

        Public Property externalid() As externalid
            Get
                Return Me.externalidField
            End Get
            Set
                Me.externalidField = value
            End Set
        End Property

        ''' <summary>
        ''' Last child element of the record. It is absent from the expense type classes, which
        ''' otherwise share this class's member layout.
        ''' </summary>
        Public Property taxcode() As taxcode
            Get
                Return Me.taxcodeField
            End Get
            Set
                Me.taxcodeField = value
            End Set
        End Property

        ''' <summary>
        ''' Because of DefaultValue, setting this back to false produces the same output as never
        ''' setting it: in both cases the attribute is left out. Only a non-default member produces
        ''' an ignoreduplicates attribute, with its text taken from the enum's XML mapping.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(create_araccountlabelIgnoreduplicates.false)>  _
        Public Property ignoreduplicates() As create_araccountlabelIgnoreduplicates
            Get
                Return Me.ignoreduplicatesField
            End Get
            Set
                Me.ignoreduplicatesField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Writes an update_araccountlabel element that names the record through the accountlabel
    ''' string attribute and sends changed values as optional children, in the order glaccountno,
    ''' description, offsetglaccountno, status, taxcode. It has no externalid child. Because element
    ''' order follows declaration order, reordering these properties reorders the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
     System.Xml.Serialization.XmlRootAttribute(Namespace:="", IsNullable:=False)>  _
    Public Class update_araccountlabel

        Private glaccountnoField As glaccountno

        Private descriptionField As description

        Private offsetglaccountnoField As offsetglaccountno

        Private statusField As status

        Private taxcodeField As taxcode

        ''' <summary>
        ''' Plain String rather than the accountlabel element type, because XmlAttribute can only
        ''' map simple values. If it is Nothing, the attribute is omitted entirely, and the element
        ''' carries no label.
        ''' </summary>
        Private accountlabelField As String

        ''' <summary>
        ''' Initialised to the member named in the property's DefaultValue, so set_nulls stays out
        ''' of the output unless a caller changes it.
        ''' </summary>
        Private set_nullsField As update_araccountlabelSet_nulls = update_araccountlabelSet_nulls.false

        ''' <summary>
        ''' Follows the same omit-when-default rule as set_nulls. The two flags are independent, so
        ''' neither, either or both can appear on the element.
        ''' </summary>
        Private externalkeyField As update_araccountlabelExternalkey = update_araccountlabelExternalkey.false

        Public Property glaccountno() As glaccountno
            Get
                Return Me.glaccountnoField
            End Get
            Set
                Me.glaccountnoField = value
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

        Public Property offsetglaccountno() As offsetglaccountno
            Get
                Return Me.offsetglaccountnoField
            End Get
            Set
                Me.offsetglaccountnoField = value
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

        Public Property taxcode() As taxcode
            Get
                Return Me.taxcodeField
            End Get
            Set
                Me.taxcodeField = value
            End Set
        End Property

        ''' <summary>
        ''' The value is written as attribute text, for example accountlabel="X", and the serializer
        ''' escapes any characters that are special in XML.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property accountlabel() As String
            Get
                Return Me.accountlabelField
            End Get
            Set
                Me.accountlabelField = value
            End Set
        End Property

        ''' <summary>
        ''' Set to a non-false member to make the attribute appear; assigning false again hides it,
        ''' because the output matches the declared default.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(update_araccountlabelSet_nulls.false)>  _
        Public Property set_nulls() As update_araccountlabelSet_nulls
            Get
                Return Me.set_nullsField
            End Get
            Set
                Me.set_nullsField = value
            End Set
        End Property

        ''' <summary>
        ''' Written only when it is not false. It does not affect how the other members are
        ''' serialized.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(update_araccountlabelExternalkey.false)>  _
        Public Property externalkey() As update_araccountlabelExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set
                Me.externalkeyField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Has no child elements, so it serializes as an empty element carrying only attributes, such
    ''' as delete_araccountlabel accountlabel="X" when externalkey keeps its default.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
     System.Xml.Serialization.XmlRootAttribute(Namespace:="", IsNullable:=False)>  _
    Public Class delete_araccountlabel

        ''' <summary>
        ''' Nothing omits the attribute, leaving a bare delete_araccountlabel element.
        ''' </summary>
        Private accountlabelField As String

        ''' <summary>
        ''' Starts equal to the DefaultValue below, so a new object writes no externalkey attribute.
        ''' </summary>
        Private externalkeyField As delete_araccountlabelExternalkey = delete_araccountlabelExternalkey.false

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property accountlabel() As String
            Get
                Return Me.accountlabelField
            End Get
            Set
                Me.accountlabelField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(delete_araccountlabelExternalkey.false)>  _
        Public Property externalkey() As delete_araccountlabelExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set
                Me.externalkeyField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Groups payments under a single root: batchtitle, then one choice element, then datecreated,
    ''' then a run of create_arpayment elements followed by a run of apply_arpayment elements. The
    ''' two arrays are written without wrappers directly inside the batch, so all create entries
    ''' come before all apply entries, regardless of the order in which the calling code built them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
     System.Xml.Serialization.XmlRootAttribute(Namespace:="", IsNullable:=False)>  _
    Public Class create_arpaymentbatch

        Private batchtitleField As batchtitle

        ''' <summary>
        ''' Typed Object because this slot can hold either of two element types. The mapping on the
        ''' Item property decides which types are accepted.
        ''' </summary>
        Private itemField As Object

        Private datecreatedField As datecreated

        ''' <summary>
        ''' A Nothing array and an empty array both produce no create_arpayment elements, because
        ''' unwrapped arrays write only their entries.
        ''' </summary>
        Private create_arpaymentField() As create_arpayment

        Private apply_arpaymentField() As apply_arpayment

        ''' <summary>
        ''' First child of the batch element; Nothing omits it.
        ''' </summary>
        Public Property batchtitle() As batchtitle
            Get
                Return Me.batchtitleField
            End Get
            Set
                Me.batchtitleField = value
            End Set
        End Property

        ''' <summary>
        ''' The element name is chosen from the runtime type of the stored object. A bankaccountid
        ''' instance is written as bankaccountid and an undepfundsacct instance as undepfundsacct,
        ''' so the name Item never appears in the XML. Any other type makes XmlSerializer throw
        ''' InvalidOperationException during serialization. When reading, whichever of the two
        ''' elements is present is placed here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("bankaccountid", GetType(bankaccountid)),  _
         System.Xml.Serialization.XmlElementAttribute("undepfundsacct", GetType(undepfundsacct))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property

        ''' <summary>
        ''' Written after the choice element, so datecreated always follows bankaccountid or
        ''' undepfundsacct when both are set.
        ''' </summary>
        Public Property datecreated() As datecreated
            Get
                Return Me.datecreatedField
            End Get
            Set
                Me.datecreatedField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlElement on an array makes each entry a sibling create_arpayment element, with no
        ''' container. The XmlRoot settings of create_arpayment apply only when it is serialized on
        ''' its own, not when it is nested here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("create_arpayment")>  _
        Public Property create_arpayment() As create_arpayment()
            Get
                Return Me.create_arpaymentField
            End Get
            Set
                Me.create_arpaymentField = value
            End Set
        End Property

        ''' <summary>
        ''' Written after every create_arpayment entry, one apply_arpayment element per array entry,
        ''' using the mapping of the apply_arpayment class below.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("apply_arpayment")>  _
        Public Property apply_arpayment() As apply_arpayment()
            Get
                Return Me.apply_arpaymentField
            End Get
            Set
                Me.apply_arpaymentField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Describes one payment with three polymorphic slots: Item holds one of bankaccountid,
    ''' batchkey or undepfundsacct; Items holds exchange-rate parts; and Items1 holds online payment
    ''' details. Output follows declaration order, so the Item element falls between
    ''' translatedamount and refid, the Items entries between currency and authcode, and the
    ''' arpaymentitem entries between authcode and the Items1 entries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
     System.Xml.Serialization.XmlRootAttribute(Namespace:="", IsNullable:=False)>  _
    Public Class create_arpayment

        ''' <summary>
        ''' First child of each payment; Nothing omits it like every other typed member.
        ''' </summary>
        Private customeridField As customerid

        Private paymentamountField As paymentamount

        Private translatedamountField As translatedamount

        ''' <summary>
        ''' Accepts one object among three types. Unlike the single slot on create_arpaymentbatch,
        ''' it also allows batchkey.
        ''' </summary>
        Private itemField As Object

        Private refidField As refid

        Private overpaylocidField As overpaylocid

        Private overpaydeptidField As overpaydeptid

        Private datereceivedField As datereceived

        Private paymentmethodField As paymentmethod

        Private basecurrField As basecurr

        Private currencyField As currency

        ''' <summary>
        ''' Mixed array: each entry may be an exchrate, exchratedate or exchratetype object, and the
        ''' array order is the output order.
        ''' </summary>
        Private itemsField() As Object

        Private authcodeField As authcode

        Private arpaymentitemField() As arpaymentitem

        ''' <summary>
        ''' A second mixed array, kept apart from itemsField because its elements belong at a
        ''' different position among the children.
        ''' </summary>
        Private items1Field() As Object

        Public Property customerid() As customerid
            Get
                Return Me.customeridField
            End Get
            Set
                Me.customeridField = value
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

        Public Property translatedamount() As translatedamount
            Get
                Return Me.translatedamountField
            End Get
            Set
                Me.translatedamountField = value
            End Set
        End Property

        ''' <summary>
        ''' For example, assigning a batchkey object writes a batchkey element right after
        ''' translatedamount. Assigning a String or any other unmapped type causes serialization to
        ''' fail.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("bankaccountid", GetType(bankaccountid)),  _
         System.Xml.Serialization.XmlElementAttribute("batchkey", GetType(batchkey)),  _
         System.Xml.Serialization.XmlElementAttribute("undepfundsacct", GetType(undepfundsacct))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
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

        Public Property overpaylocid() As overpaylocid
            Get
                Return Me.overpaylocidField
            End Get
            Set
                Me.overpaylocidField = value
            End Set
        End Property

        Public Property overpaydeptid() As overpaydeptid
            Get
                Return Me.overpaydeptidField
            End Get
            Set
                Me.overpaydeptidField = value
            End Set
        End Property

        Public Property datereceived() As datereceived
            Get
                Return Me.datereceivedField
            End Get
            Set
                Me.datereceivedField = value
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

        Public Property basecurr() As basecurr
            Get
                Return Me.basecurrField
            End Get
            Set
                Me.basecurrField = value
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

        ''' <summary>
        ''' Written without a wrapper. An array holding an exchrate and then an exchratetype yields
        ''' an exchrate element followed by an exchratetype element. Nothing here prevents repeats,
        ''' so two exchrate objects produce two exchrate elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("exchrate", GetType(exchrate)),  _
         System.Xml.Serialization.XmlElementAttribute("exchratedate", GetType(exchratedate)),  _
         System.Xml.Serialization.XmlElementAttribute("exchratetype", GetType(exchratetype))>  _
        Public Property Items() As Object()
            Get
                Return Me.itemsField
            End Get
            Set
                Me.itemsField = value
            End Set
        End Property

        Public Property authcode() As authcode
            Get
                Return Me.authcodeField
            End Get
            Set
                Me.authcodeField = value
            End Set
        End Property

        ''' <summary>
        ''' Each entry becomes a sibling arpaymentitem element. Leaving it Nothing writes no line
        ''' items.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("arpaymentitem")>  _
        Public Property arpaymentitem() As arpaymentitem()
            Get
                Return Me.arpaymentitemField
            End Get
            Set
                Me.arpaymentitemField = value
            End Set
        End Property

        ''' <summary>
        ''' Same mixed-array mapping as Items, limited to onlineachpayment and onlinecardpayment.
        ''' The runtime type of each entry decides its element name, and an entry of any other type
        ''' makes serialization fail.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("onlineachpayment", GetType(onlineachpayment)),  _
         System.Xml.Serialization.XmlElementAttribute("onlinecardpayment", GetType(onlinecardpayment))>  _
        Public Property Items1() As Object()
            Get
                Return Me.items1Field
            End Get
            Set
                Me.items1Field = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Serializes arpaymentkey, paymentdate, batchkey, memo, overpaylocid and overpaydeptid as
    ''' optional children, then a single choice element at the end. The same class is the entry type
    ''' of the apply_arpayment array on create_arpaymentbatch, where it is written under the same
    ''' element name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
     System.Xml.Serialization.XmlRootAttribute(Namespace:="", IsNullable:=False)>  _
    Public Class apply_arpayment

        ''' <summary>
        ''' First child element. Any member may be left Nothing without affecting the position of
        ''' the others.
        ''' </summary>
        Private arpaymentkeyField As arpaymentkey

        Private paymentdateField As paymentdate

        ''' <summary>
        ''' A typed child here, whereas create_arpayment accepts a batchkey only through its
        ''' polymorphic Item slot.
        ''' </summary>
        Private batchkeyField As batchkey

        Private memoField As memo

        Private overpaylocidField As overpaylocid

        Private overpaydeptidField As overpaydeptid

        Private itemField As Object

        Public Property arpaymentkey() As arpaymentkey
            Get
                Return Me.arpaymentkeyField
            End Get
            Set
                Me.arpaymentkeyField = value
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

        Public Property batchkey() As batchkey
            Get
                Return Me.batchkeyField
            End Get
            Set
                Me.batchkeyField = value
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

        Public Property overpaylocid() As overpaylocid
            Get
                Return Me.overpaylocidField
            End Get
            Set
                Me.overpaylocidField = value
            End Set
        End Property

        Public Property overpaydeptid() As overpaydeptid
            Get
                Return Me.overpaydeptidField
            End Get
            Set
                Me.overpaydeptidField = value
            End Set
        End Property

        ''' <summary>
        ''' Holds either an arpaymentitemdetails or an arpaymentitems object, written as the element
        ''' of that name. The slot holds one value, so only one of the two can be sent per object.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("arpaymentitemdetails", GetType(arpaymentitemdetails)),  _
         System.Xml.Serialization.XmlElementAttribute("arpaymentitems", GetType(arpaymentitems))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries only a key attribute. It serializes as delete_arpayment key="..." with no children,
    ''' or as a bare element when key is Nothing. Unlike most other delete classes here, it has no
    ''' externalkey flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
     System.Xml.Serialization.XmlRootAttribute(Namespace:="", IsNullable:=False)>  _
    Public Class delete_arpayment

        ''' <summary>
        ''' String, because XmlAttribute needs a simple value.
        ''' </summary>
        Private keyField As String

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Mirrors the payment batch without a choice slot: batchtitle, then datecreated, then
    ''' unwrapped create_expensereport siblings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
     System.Xml.Serialization.XmlRootAttribute(Namespace:="", IsNullable:=False)>  _
    Public Class create_expensereportbatch

        Private batchtitleField As batchtitle

        Private datecreatedField As datecreated

        ''' <summary>
        ''' Entries are written as sibling create_expensereport elements. Nothing and an empty array
        ''' both leave the batch with only its header children.
        ''' </summary>
        Private create_expensereportField() As create_expensereport

        Public Property batchtitle() As batchtitle
            Get
                Return Me.batchtitleField
            End Get
            Set
                Me.batchtitleField = value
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

        ''' <summary>
        ''' Uses XmlElement rather than XmlArrayItem, so no container element surrounds the reports,
        ''' unlike the customfields and expenses lists inside each report.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("create_expensereport")>  _
        Public Property create_expensereport() As create_expensereport()
            Get
                Return Me.create_expensereportField
            End Get
            Set
                Me.create_expensereportField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Children are written in declared order from employeeid through currency, followed by the two
    ''' lists. Unlike the payment arrays, customfields and expenses use XmlArrayItem, so each list
    ''' sits inside its own container element named after the property.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
     System.Xml.Serialization.XmlRootAttribute(Namespace:="", IsNullable:=False)>  _
    Public Class create_expensereport

        Private employeeidField As employeeid

        Private datecreatedField As datecreated

        ''' <summary>
        ''' Lets a single report be tied to a batch when it is sent on its own. The serializer does
        ''' not relate this value to any enclosing create_expensereportbatch.
        ''' </summary>
        Private batchkeyField As batchkey

        Private expensereportnoField As expensereportno

        Private descriptionField As description

        Private memoField As memo

        Private externalidField As externalid

        Private basecurrField As basecurr

        Private currencyField As currency

        ''' <summary>
        ''' Backing array for the customfields container. The difference between Nothing and empty
        ''' matters here; see the property.
        ''' </summary>
        Private customfieldsField() As customfield

        ''' <summary>
        ''' Backing array for the expenses container, with the same Nothing and empty rules as
        ''' customfields.
        ''' </summary>
        Private expensesField() As expense

        Public Property employeeid() As employeeid
            Get
                Return Me.employeeidField
            End Get
            Set
                Me.employeeidField = value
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

        Public Property batchkey() As batchkey
            Get
                Return Me.batchkeyField
            End Get
            Set
                Me.batchkeyField = value
            End Set
        End Property

        Public Property expensereportno() As expensereportno
            Get
                Return Me.expensereportnoField
            End Get
            Set
                Me.expensereportnoField = value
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

        Public Property memo() As memo
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
            End Set
        End Property

        Public Property externalid() As externalid
            Get
                Return Me.externalidField
            End Get
            Set
                Me.externalidField = value
            End Set
        End Property

        Public Property basecurr() As basecurr
            Get
                Return Me.basecurrField
            End Get
            Set
                Me.basecurrField = value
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

        ''' <summary>
        ''' Produces a customfields element holding one customfield element per entry. A Nothing
        ''' array omits the container, while an empty array still writes an empty customfields
        ''' element. IsNullable:=False makes Nothing entries inside the array be skipped instead of
        ''' written as nil elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>  _
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set
                Me.customfieldsField = value
            End Set
        End Property

        ''' <summary>
        ''' Same wrapping as customfields, giving an expenses container with one expense child per
        ''' non-Nothing entry.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("expense", IsNullable:=False)>  _
        Public Property expenses() As expense()
            Get
                Return Me.expensesField
            End Get
            Set
                Me.expensesField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Identifies the report through the key attribute and sends changed values as children. It has
    ''' no batchkey or externalid child, and expense changes go through a single updateexpenses
    ''' element rather than an expense array. Up to three attributes appear on the root: key when
    ''' set, and set_nulls or externalkey only when moved off their false defaults.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
     System.Xml.Serialization.XmlRootAttribute(Namespace:="", IsNullable:=False)>  _
    Public Class update_expensereport

        Private employeeidField As employeeid

        Private datecreatedField As datecreated

        Private expensereportnoField As expensereportno

        Private descriptionField As description

        Private memoField As memo

        Private basecurrField As basecurr

        Private currencyField As currency

        Private customfieldsField() As customfield

        ''' <summary>
        ''' A single object, not an array, so the shape of any list of changes comes from the
        ''' updateexpenses type itself.
        ''' </summary>
        Private updateexpensesField As updateexpenses

        ''' <summary>
        ''' Nothing omits the key attribute, which leaves the element without an identifier.
        ''' </summary>
        Private keyField As String

        ''' <summary>
        ''' Matches the DefaultValue on set_nulls, so a fresh object writes no set_nulls attribute.
        ''' </summary>
        Private set_nullsField As update_expensereportSet_nulls = update_expensereportSet_nulls.false

        Private externalkeyField As update_expensereportExternalkey = update_expensereportExternalkey.false

        Public Property employeeid() As employeeid
            Get
                Return Me.employeeidField
            End Get
            Set
                Me.employeeidField = value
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

        Public Property expensereportno() As expensereportno
            Get
                Return Me.expensereportnoField
            End Get
            Set
                Me.expensereportnoField = value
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

        Public Property memo() As memo
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
            End Set
        End Property

        Public Property basecurr() As basecurr
            Get
                Return Me.basecurrField
            End Get
            Set
                Me.basecurrField = value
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

        ''' <summary>
        ''' Same wrapped mapping as on create_expensereport, so an empty array sends an empty
        ''' customfields element rather than omitting it. That difference is visible in the output
        ''' even though both carry no fields.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>  _
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set
                Me.customfieldsField = value
            End Set
        End Property

        ''' <summary>
        ''' Written after customfields as the last child. Nothing omits it and sends no expense
        ''' changes.
        ''' </summary>
        Public Property updateexpenses() As updateexpenses
            Get
                Return Me.updateexpensesField
            End Get
            Set
                Me.updateexpensesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property

        ''' <summary>
        ''' Only a non-false member reaches the XML; false is treated as the default and left out.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(update_expensereportSet_nulls.false)>  _
        Public Property set_nulls() As update_expensereportSet_nulls
            Get
                Return Me.set_nullsField
            End Get
            Set
                Me.set_nullsField = value
            End Set
        End Property

        ''' <summary>
        ''' Same rule as set_nulls: the attribute is emitted only when the value is not false.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(update_expensereportExternalkey.false)>  _
        Public Property externalkey() As update_expensereportExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set
                Me.externalkeyField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Attribute-only element: a key string plus an externalkey flag that is written only when it
    ''' is changed from false.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
     System.Xml.Serialization.XmlRootAttribute(Namespace:="", IsNullable:=False)>  _
    Public Class delete_expensereport

        Private keyField As String

        ''' <summary>
        ''' Starts at false so that it matches the DefaultValue, keeping the attribute out of the
        ''' output by default.
        ''' </summary>
        Private externalkeyField As delete_expensereportExternalkey = delete_expensereportExternalkey.false

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(delete_expensereportExternalkey.false)>  _
        Public Property externalkey() As delete_expensereportExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set
                Me.externalkeyField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Same member layout as delete_expensereport. The serialized XML differs only in the root
    ''' element name, so both classes behave the same with respect to key and externalkey.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
     System.Xml.Serialization.XmlRootAttribute(Namespace:="", IsNullable:=False)>  _
    Public Class get_expensereport

        Private keyField As String

        ''' <summary>
        ''' Written only when it is not false, as with the other externalkey flags in this
        ''' namespace.
        ''' </summary>
        Private externalkeyField As get_expensereportExternalkey = get_expensereportExternalkey.false

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(get_expensereportExternalkey.false)>  _
        Public Property externalkey() As get_expensereportExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set
                Me.externalkeyField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Six typed children and no attributes, in the order glaccountno, expensetype, description,
    ''' offsetglaccountno, status, externalid. Compared with create_araccountlabel, it lacks taxcode
    ''' and the ignoreduplicates attribute.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
     System.Xml.Serialization.XmlRootAttribute(Namespace:="", IsNullable:=False)>  _
    Public Class create_expensetype

        Private glaccountnoField As glaccountno

        ''' <summary>
        ''' The type name is sent as a child element here; the update and delete forms carry it as a
        ''' String attribute instead.
        ''' </summary>
        Private expensetypeField As expensetype

        Private descriptionField As description

        Private offsetglaccountnoField As offsetglaccountno

        Private statusField As status

        Private externalidField As externalid

        Public Property glaccountno() As glaccountno
            Get
                Return Me.glaccountnoField
            End Get
            Set
                Me.glaccountnoField = value
            End Set
        End Property

        Public Property expensetype() As expensetype
            Get
                Return Me.expensetypeField
            End Get
            Set
                Me.expensetypeField = value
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

        Public Property offsetglaccountno() As offsetglaccountno
            Get
                Return Me.offsetglaccountnoField
            End Get
            Set
                Me.offsetglaccountnoField = value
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

        Public Property externalid() As externalid
            Get
                Return Me.externalidField
            End Get
            Set
                Me.externalidField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Moves expensetype from a child element to a String attribute that names the record being
    ''' changed. Its only flag attribute is externalkey; unlike update_araccountlabel, it has no
    ''' set_nulls.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
     System.Xml.Serialization.XmlRootAttribute(Namespace:="", IsNullable:=False)>  _
    Public Class update_expensetype

        Private glaccountnoField As glaccountno

        Private descriptionField As description

        Private offsetglaccountnoField As offsetglaccountno

        Private statusField As status

        ''' <summary>
        ''' String, because it is mapped to an attribute. Nothing omits it.
        ''' </summary>
        Private expensetypeField As String

        ''' <summary>
        ''' Starts at false, matching the DefaultValue, so the flag stays out of the output until
        ''' changed.
        ''' </summary>
        Private externalkeyField As update_expensetypeExternalkey = update_expensetypeExternalkey.false

        Public Property glaccountno() As glaccountno
            Get
                Return Me.glaccountnoField
            End Get
            Set
                Me.glaccountnoField = value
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

        Public Property offsetglaccountno() As offsetglaccountno
            Get
                Return Me.offsetglaccountnoField
            End Get
            Set
                Me.offsetglaccountnoField = value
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
        ''' Written as expensetype="..." on the root element, not as a child, so it does not take
        ''' part in the element ordering.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property expensetype() As String
            Get
                Return Me.expensetypeField
            End Get
            Set
                Me.expensetypeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(update_expensetypeExternalkey.false)>  _
        Public Property externalkey() As update_expensetypeExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set
                Me.externalkeyField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Attribute-only element naming the type through expensetype, with an optional externalkey
    ''' flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
     System.Xml.Serialization.XmlRootAttribute(Namespace:="", IsNullable:=False)>  _
    Public Class delete_expensetype

        ''' <summary>
        ''' Nothing omits the attribute, leaving the element with no identifier.
        ''' </summary>
        Private expensetypeField As String

        Private externalkeyField As delete_expensetypeExternalkey = delete_expensetypeExternalkey.false

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property expensetype() As String
            Get
                Return Me.expensetypeField
            End Get
            Set
                Me.expensetypeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(delete_expensetypeExternalkey.false)>  _
        Public Property externalkey() As delete_expensetypeExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set
                Me.externalkeyField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Every member is an optional child element and there are no attributes. An object with
    ''' nothing set serializes to an empty get_araging element, and each member that is set appears
    ''' in declaration order from agingperiods through useglpostdate.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
     System.Xml.Serialization.XmlRootAttribute(Namespace:="", IsNullable:=False)>  _
    Public Class get_araging

        ''' <summary>
        ''' First child when present. Its content depends entirely on the agingperiods type's own
        ''' mapping.
        ''' </summary>
        Private agingperiodsField As agingperiods

        Private customeridField As customerid

        Private invoicenoField As invoiceno

        Private locationidField As locationid

        Private departmentidField As departmentid

        Private asofdateField As asofdate

        Private useduedateField As useduedate

        Private showdetailsField As showdetails

        Private documenttypeField As documenttype

        ''' <summary>
        ''' Last child when present; leaving it Nothing does not shift the other elements.
        ''' </summary>
        Private useglpostdateField As useglpostdate

        Public Property agingperiods() As agingperiods
            Get
                Return Me.agingperiodsField
            End Get
            Set
                Me.agingperiodsField = value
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

        Public Property invoiceno() As invoiceno
            Get
                Return Me.invoicenoField
            End Get
            Set
                Me.invoicenoField = value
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

        Public Property asofdate() As asofdate
            Get
                Return Me.asofdateField
            End Get
            Set
                Me.asofdateField = value
            End Set
        End Property

        Public Property useduedate() As useduedate
            Get
                Return Me.useduedateField
            End Get
            Set
                Me.useduedateField = value
            End Set
        End Property

        Public Property showdetails() As showdetails
            Get
                Return Me.showdetailsField
            End Get
            Set
                Me.showdetailsField = value
            End Set
        End Property

        Public Property documenttype() As documenttype
            Get
                Return Me.documenttypeField
            End Get
            Set
                Me.documenttypeField = value
            End Set
        End Property

        Public Property useglpostdate() As useglpostdate
            Get
                Return Me.useglpostdateField
            End Get
            Set
                Me.useglpostdateField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Writes name, description, status, due, discount and penalty as optional children.
    ''' create_arterm has the same member layout, so the two classes serialize alike apart from the
    ''' root element name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
     System.Xml.Serialization.XmlRootAttribute(Namespace:="", IsNullable:=False)>  _
    Public Class create_apterm

        Private nameField As name

        Private descriptionField As description

        Private statusField As status

        ''' <summary>
        ''' Written between status and the discount and penalty elements; the due type decides the
        ''' structure nested inside it.
        ''' </summary>
        Private dueField As due

        Private discountField As discount

        Private penaltyField As penalty

        Public Property name() As name
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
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

        Public Property status() As status
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property

        Public Property due() As due
            Get
                Return Me.dueField
            End Get
            Set
                Me.dueField = value
            End Set
        End Property

        Public Property discount() As discount
            Get
                Return Me.discountField
            End Get
            Set
                Me.discountField = value
            End Set
        End Property

        Public Property penalty() As penalty
            Get
                Return Me.penaltyField
            End Get
            Set
                Me.penaltyField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Names the term through a string attribute and sends the other five members as optional
    ''' children. There are no set_nulls or externalkey attributes on this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
     System.Xml.Serialization.XmlRootAttribute(Namespace:="", IsNullable:=False)>  _
    Public Class update_apterm

        Private descriptionField As description

        Private statusField As status

        Private dueField As due

        Private discountField As discount

        Private penaltyField As penalty

        ''' <summary>
        ''' String rather than the name element type, because it is mapped to an attribute; Nothing
        ''' omits it.
        ''' </summary>
        Private nameField As String

        Public Property description() As description
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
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

        Public Property due() As due
            Get
                Return Me.dueField
            End Get
            Set
                Me.dueField = value
            End Set
        End Property

        Public Property discount() As discount
            Get
                Return Me.discountField
            End Get
            Set
                Me.discountField = value
            End Set
        End Property

        Public Property penalty() As penalty
            Get
                Return Me.penaltyField
            End Get
            Set
                Me.penaltyField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries only the name attribute, so it serializes as an empty delete_apterm element with
    ''' name="..." when the name is set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
     System.Xml.Serialization.XmlRootAttribute(Namespace:="", IsNullable:=False)>  _
    Public Class delete_apterm

        Private nameField As String

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Same children and order as create_apterm, under a create_arterm root element. No update or
    ''' delete class for this root is declared here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True),  _
     System.Xml.Serialization.XmlRootAttribute(Namespace:="", IsNullable:=False)>  _
    Public Class create_arterm

        Private nameField As name

        Private descriptionField As description

        Private statusField As status

        Private dueField As due

        Private discountField As discount

        Private penaltyField As penalty

        Public Property name() As name
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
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

        Public Property status() As status
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property

        Public Property due() As due
            Get
                Return Me.dueField
            End Get
            Set
                Me.dueField = value
            End Set
        End Property

        Public Property discount() As discount
            Get
                Return Me.discountField
            End Get
            Set
                Me.discountField = value
            End Set
        End Property

        Public Property penalty() As penalty
            Get
                Return Me.penaltyField
            End Get
            Set
                Me.penaltyField = value
            End Set
        End Property
    End Class

End Namespace
