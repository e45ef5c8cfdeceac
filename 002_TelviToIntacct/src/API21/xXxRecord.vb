' Holds request payload classes, one per XML element, named after the operations they carry, such
' as applying or deleting a payment and creating, updating, deleting, reversing or fetching
' expense reports and adjustments. A caller fills the public properties and passes an instance to
' XmlSerializer. Each property becomes a child element, or an attribute where marked, and elements
' are written in the order the properties are declared. Reference-typed properties left Nothing
' are skipped. Parents nest children through arrays, either as repeated elements directly under
' the parent or inside a wrapper element, and two Object() properties choose each entry's element
' name from its runtime type.
#Region "records"

Namespace API21


    ''' <summary>
    ''' Expiry date split into exp_month and exp_year child elements. The attribute block repeated
    ''' on every class here puts the element in the shared API namespace and makes it an anonymous
    ''' schema type, so only its element name matters. It also lets the class be serialized as a
    ''' document root, marks it binary-serializable and makes the debugger step over the trivial
    ''' accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://tempuri.org/api.v2.1"),
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class expirydate
            Inherits Object

        ''' <summary>
        ''' Backing field for exp_month. While it is Nothing the serializer writes no exp_month
        ''' element at all, whereas an empty string still writes an empty element.
        ''' </summary>
        Private exp_monthField As String

        ''' <summary>
        ''' Free text like the month, so zero padding and two- or four-digit years must be produced
        ''' by the caller; the serializer writes the string unchanged.
        ''' </summary>
        Private exp_yearField As String

        ''' <summary>
        ''' Declared before exp_year, so it is written first. With no Order set, the serializer
        ''' follows declaration order, and swapping the two properties would swap the elements in
        ''' the output.
        ''' </summary>
        Public Property exp_month() As String
            Get
                Return Me.exp_monthField
            End Get
            Set
                Me.exp_monthField = value
            End Set
        End Property

        Public Property exp_year() As String
            Get
                Return Me.exp_yearField
            End Get
            Set
                Me.exp_yearField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Request to apply a payment, identified by arpaymentkey, to item lines. The scalar values are
    ''' written as child elements in declared order, followed by the Items entries, which may be of
    ''' two different wrapper types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://tempuri.org/api.v2.1"),
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class apply_arpayment
            Inherits Object

        ''' <summary>
        ''' The payment key is sent as a child element here, unlike delete_arpayment, where the key
        ''' is an XML attribute.
        ''' </summary>
        Private arpaymentkeyField As String

        ''' <summary>
        ''' Held as a paymentdate object, so the date's inner layout comes from that class rather
        ''' than from a formatted string; Nothing omits the element.
        ''' </summary>
        Private paymentdateField As paymentdate

        ''' <summary>
        ''' Independent of the other values; nothing here checks batchkey against arpaymentkey or
        ''' requires either one to be set.
        ''' </summary>
        Private batchkeyField As String

        Private memoField As String

        ''' <summary>
        ''' overpaylocid and overpaydeptid are separate strings; setting one does not require or
        ''' fill in the other.
        ''' </summary>
        Private overpaylocidField As String

        Private overpaydeptidField As String

        ''' <summary>
        ''' Untyped array, because one payment can mix arpaymentitemdetails and arpaymentitems
        ''' entries, and the attributes on Items decide the element name for each entry.
        ''' </summary>
        Private itemsField() As Object

        Public Property arpaymentkey() As String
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

        Public Property batchkey() As String
            Get
                Return Me.batchkeyField
            End Get
            Set
                Me.batchkeyField = value
            End Set
        End Property

        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
            End Set
        End Property

        Public Property overpaylocid() As String
            Get
                Return Me.overpaylocidField
            End Get
            Set
                Me.overpaylocidField = value
            End Set
        End Property

        Public Property overpaydeptid() As String
            Get
                Return Me.overpaydeptidField
            End Get
            Set
                Me.overpaydeptidField = value
            End Set
        End Property

        ''' <summary>
        ''' Entries are written directly under apply_arpayment with no wrapper, each named by its
        ''' runtime type. Example: Items = {detailsA, itemsB} writes an arpaymentitemdetails element
        ''' followed by an arpaymentitems element. An entry of any other type makes serialization
        ''' throw InvalidOperationException. On reading, the array is rebuilt in document order, so
        ''' mixed entries keep their sequence. A Nothing array writes no item elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("arpaymentitemdetails", GetType(arpaymentitemdetails)),
     System.Xml.Serialization.XmlElementAttribute("arpaymentitems", GetType(arpaymentitems))>
        Public Property Items() As Object()
            Get
                Return Me.itemsField
            End Get
            Set
                Me.itemsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Thin wrapper around a single arpaymentitemdetail. It serializes as an arpaymentitemdetails
    ''' element with one arpaymentitemdetail child, or with no child when the field is Nothing.
    ''' Unlike arpaymentitems, it cannot hold a list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://tempuri.org/api.v2.1"),
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class arpaymentitemdetails
            Inherits Object

        Private arpaymentitemdetailField As arpaymentitemdetail

        Public Property arpaymentitemdetail() As arpaymentitemdetail
            Get
                Return Me.arpaymentitemdetailField
            End Get
            Set
                Me.arpaymentitemdetailField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One allocation line made of two line keys and an amount, all strings and all optional;
    ''' nothing here checks that the keys refer to existing lines.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://tempuri.org/api.v2.1"),
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class arpaymentitemdetail
            Inherits Object

        Private arpaymentlineitemkeyField As String

        Private invoicelineitemkeyField As String

        ''' <summary>
        ''' The amount is text, so the serializer neither formats nor checks it. The caller must
        ''' produce the decimal string. For example, 125.5D.ToString(CultureInfo.InvariantCulture)
        ''' gives 125.5, while ToString() under a comma-decimal culture gives 125,5, which would be
        ''' sent exactly as written.
        ''' </summary>
        Private amountField As String

        Public Property arpaymentlineitemkey() As String
            Get
                Return Me.arpaymentlineitemkeyField
            End Get
            Set
                Me.arpaymentlineitemkeyField = value
            End Set
        End Property

        Public Property invoicelineitemkey() As String
            Get
                Return Me.invoicelineitemkeyField
            End Get
            Set
                Me.invoicelineitemkeyField = value
            End Set
        End Property

        Public Property amount() As String
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Collection wrapper holding any number of arpaymentitem entries, unlike arpaymentitemdetails,
    ''' which holds exactly one detail.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://tempuri.org/api.v2.1"),
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class arpaymentitems
            Inherits Object

        Private arpaymentitemField() As arpaymentitem

        ''' <summary>
        ''' Because XmlElement sits on an array, there is no inner wrapper. Three entries produce
        ''' three sibling arpaymentitem elements inside arpaymentitems. A Nothing array leaves the
        ''' arpaymentitems element empty.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("arpaymentitem")>
        Public Property arpaymentitem() As arpaymentitem()
            Get
                Return Me.arpaymentitemField
            End Get
            Set
                Me.arpaymentitemField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Delete request whose only data is the key, carried as an attribute. An instance with key 42
    ''' serializes to an empty delete_arpayment element whose key attribute is 42.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://tempuri.org/api.v2.1"),
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class delete_arpayment
            Inherits Object

        Private keyField As String

        ''' <summary>
        ''' While the key is Nothing the attribute is left out, giving a delete_arpayment element
        ''' with no key; the serializer does not reject this.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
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
    ''' Batch envelope holding a title, a creation date and any number of create_expensereport
    ''' entries, written inline after those two elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://tempuri.org/api.v2.1"),
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class create_expensereportbatch
            Inherits Object

        ''' <summary>
        ''' Plain text title; no length or content rule is applied here.
        ''' </summary>
        Private batchtitleField As String

        Private datecreatedField As datecreated

        ''' <summary>
        ''' Each entry is a full create_expensereport, the same class that can also be serialized on
        ''' its own as a root element.
        ''' </summary>
        Private create_expensereportField() As create_expensereport

        Public Property batchtitle() As String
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
        ''' XmlElement rather than XmlArrayItem places the entries directly under the batch element
        ''' with no wrapper. Two reports therefore come out as two sibling create_expensereport
        ''' elements after batchtitle and datecreated. Compare customfields on create_expensereport,
        ''' which does get a wrapper element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("create_expensereport")>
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
    ''' Header of a new report. The scalar values are written as elements in declared order from
    ''' employeeid through currency, then the customfields and expenses wrappers, and finally
    ''' supdocid. Every property is optional at this level.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://tempuri.org/api.v2.1"),
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class create_expensereport
            Inherits Object

        ''' <summary>
        ''' The header employeeid is separate from the employeeid on each expense; no code copies
        ''' the header value down to the lines.
        ''' </summary>
        Private employeeidField As String

        ''' <summary>
        ''' datecreated and dateposted are structured date objects written as their own nested
        ''' elements; either one left Nothing is omitted.
        ''' </summary>
        Private datecreatedField As datecreated

        Private datepostedField As dateposted

        ''' <summary>
        ''' state is free text; no enum limits which values can be sent.
        ''' </summary>
        Private stateField As String

        ''' <summary>
        ''' When this report is nested inside create_expensereportbatch, batchkey is still its own
        ''' value that the caller fills in or leaves Nothing; the batch does not set it.
        ''' </summary>
        Private batchkeyField As String

        Private expensereportnoField As String

        Private descriptionField As String

        Private memoField As String

        Private externalidField As String

        ''' <summary>
        ''' basecurr and currency are separate strings. Exchange-rate data lives only on each
        ''' expense line, not on this header.
        ''' </summary>
        Private basecurrField As String

        Private currencyField As String

        Private customfieldsField() As customfield

        Private expensesField() As expense

        Private supdocidField As String

        Public Property employeeid() As String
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

        Public Property dateposted() As dateposted
            Get
                Return Me.datepostedField
            End Get
            Set
                Me.datepostedField = value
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

        Public Property batchkey() As String
            Get
                Return Me.batchkeyField
            End Get
            Set
                Me.batchkeyField = value
            End Set
        End Property

        Public Property expensereportno() As String
            Get
                Return Me.expensereportnoField
            End Get
            Set
                Me.expensereportnoField = value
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

        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
            End Set
        End Property

        Public Property externalid() As String
            Get
                Return Me.externalidField
            End Get
            Set
                Me.externalidField = value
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
        ''' XmlArrayItem adds a wrapper, so two custom fields serialize as a customfields element
        ''' holding two customfield children. A Nothing array omits the wrapper, while an empty
        ''' array writes an empty customfields element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set
                Me.customfieldsField = value
            End Set
        End Property

        ''' <summary>
        ''' Lines get the same wrapping: an expenses element with one expense child per entry.
        ''' Because IsNullable is False, Nothing entries are not written as nil elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("expense", IsNullable:=False)>
        Public Property expenses() As expense()
            Get
                Return Me.expensesField
            End Get
            Set
                Me.expensesField = value
            End Set
        End Property

        ''' <summary>
        ''' Written last, after the expenses wrapper, because it is declared last; moving the
        ''' property would move the element.
        ''' </summary>
        Public Property supdocid() As String
            Get
                Return Me.supdocidField
            End Get
            Set
                Me.supdocidField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One expense line. Item and ItemElementName form an either-or pair that writes exactly one of
    ''' expensetype or glaccountno. All other values are optional strings, dates and custom fields,
    ''' written only when set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://tempuri.org/api.v2.1"),
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class expense
            Inherits Object

        ''' <summary>
        ''' Holds the text for whichever element ItemElementName selects; the text itself has no
        ''' effect on the element name.
        ''' </summary>
        Private itemField As String

        ''' <summary>
        ''' Selects the element name for Item. An unset field keeps the enum's default value, so
        ''' Item is written under whatever name that value stands for rather than causing an error.
        ''' </summary>
        Private itemElementNameField As ItemChoiceType19

        Private amountField As String

        Private currencyField As String

        ''' <summary>
        ''' amount and trx_amount are independent strings. No code here derives one from the other
        ''' through exchrate, so a caller sending both must keep them consistent.
        ''' </summary>
        Private trx_amountField As String

        ''' <summary>
        ''' exchratedate is a structured object, while exchratetype and exchrate are plain text;
        ''' none of the three is checked against the others.
        ''' </summary>
        Private exchratedateField As exchratedate

        Private exchratetypeField As String

        Private exchrateField As String

        Private expensedateField As expensedate

        Private memoField As String

        Private form1099Field As String

        Private paidforField As String

        Private locationidField As String

        Private departmentidField As String

        ''' <summary>
        ''' Per-line custom fields in their own customfields wrapper, as on the report header.
        ''' Because of declaration order they come after departmentid and before projectid.
        ''' </summary>
        Private customfieldsField() As customfield

        Private projectidField As String

        Private customeridField As String

        Private vendoridField As String

        Private employeeidField As String

        Private itemidField As String

        Private classidField As String

        ''' <summary>
        ''' billable is a string, not a Boolean, so the exact text written, such as true or 1, is
        ''' whatever the caller assigns.
        ''' </summary>
        Private billableField As String

        ''' <summary>
        ''' Both element names map to String, so the type alone cannot pick the name, and
        ''' XmlChoiceIdentifier links Item to ItemElementName. On write, the serializer reads
        ''' ItemElementName to choose expensetype or glaccountno. On read, it sets ItemElementName
        ''' from the element it found. Setting Item without also setting ItemElementName sends the
        ''' text under the default name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("expensetype", GetType(String)),
     System.Xml.Serialization.XmlElementAttribute("glaccountno", GetType(String)),
     System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>
        Public Property Item() As String
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property

        ''' <summary>
        ''' Kept out of the XML because its only job is to steer Item's element name. The choice
        ''' identifier refers to it by the string ItemElementName, so renaming it breaks
        ''' serialization.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property ItemElementName() As ItemChoiceType19
            Get
                Return Me.itemElementNameField
            End Get
            Set
                Me.itemElementNameField = value
            End Set
        End Property

        Public Property amount() As String
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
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

        Public Property trx_amount() As String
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

        Public Property exchratetype() As String
            Get
                Return Me.exchratetypeField
            End Get
            Set
                Me.exchratetypeField = value
            End Set
        End Property

        Public Property exchrate() As String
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

        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
            End Set
        End Property

        Public Property form1099() As String
            Get
                Return Me.form1099Field
            End Get
            Set
                Me.form1099Field = value
            End Set
        End Property

        Public Property paidfor() As String
            Get
                Return Me.paidforField
            End Get
            Set
                Me.paidforField = value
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

        Public Property departmentid() As String
            Get
                Return Me.departmentidField
            End Get
            Set
                Me.departmentidField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set
                Me.customfieldsField = value
            End Set
        End Property

        Public Property projectid() As String
            Get
                Return Me.projectidField
            End Get
            Set
                Me.projectidField = value
            End Set
        End Property

        Public Property customerid() As String
            Get
                Return Me.customeridField
            End Get
            Set
                Me.customeridField = value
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

        Public Property employeeid() As String
            Get
                Return Me.employeeidField
            End Get
            Set
                Me.employeeidField = value
            End Set
        End Property

        Public Property itemid() As String
            Get
                Return Me.itemidField
            End Get
            Set
                Me.itemidField = value
            End Set
        End Property

        Public Property classid() As String
            Get
                Return Me.classidField
            End Get
            Set
                Me.classidField = value
            End Set
        End Property

        Public Property billable() As String
            Get
                Return Me.billableField
            End Get
            Set
                Me.billableField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Update request addressed by the key attribute. It repeats most create_expensereport values
    ''' as elements but has no batchkey or externalid. It adds key, set_nulls and externalkey as
    ''' attributes on the update_expensereport element itself.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://tempuri.org/api.v2.1"),
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class update_expensereport
            Inherits Object

        Private employeeidField As String

        Private datecreatedField As datecreated

        Private datepostedField As dateposted

        Private stateField As String

        Private expensereportnoField As String

        Private descriptionField As String

        Private memoField As String

        Private basecurrField As String

        Private currencyField As String

        Private customfieldsField() As customfield

        ''' <summary>
        ''' Untyped array, because lines may be either expense or updateexpense instances, and the
        ''' attributes on updateexpenses name each child by type.
        ''' </summary>
        Private updateexpensesField() As Object

        Private supdocidField As String

        Private keyField As String

        ''' <summary>
        ''' Starts at the [false] member, matching the DefaultValue on its property, so a new
        ''' instance writes no set_nulls attribute unless a caller picks another member.
        ''' </summary>
        Private set_nullsField As update_expensereportSet_nulls = update_expensereportSet_nulls.[false]

        ''' <summary>
        ''' Same pattern as set_nulls: the initializer and the DefaultValue must agree, or a new
        ''' instance would emit the attribute unasked.
        ''' </summary>
        Private externalkeyField As update_expensereportExternalkey = update_expensereportExternalkey.[false]

        Public Property employeeid() As String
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

        Public Property dateposted() As dateposted
            Get
                Return Me.datepostedField
            End Get
            Set
                Me.datepostedField = value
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

        Public Property expensereportno() As String
            Get
                Return Me.expensereportnoField
            End Get
            Set
                Me.expensereportnoField = value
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

        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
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

        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set
                Me.customfieldsField = value
            End Set
        End Property

        ''' <summary>
        ''' Written inside an updateexpenses wrapper, with each child named by runtime type.
        ''' Example: {New expense, New updateexpense With {.line_num = "2"}} gives an expense child,
        ''' then an updateexpense child with line_num 2. Only updateexpense can carry line_num. An
        ''' entry of any other type, such as a String, makes serialization throw
        ''' InvalidOperationException.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("expense", GetType(expense), IsNullable:=False),
     System.Xml.Serialization.XmlArrayItemAttribute("updateexpense", GetType(updateexpense), IsNullable:=False)>
        Public Property updateexpenses() As Object()
            Get
                Return Me.updateexpensesField
            End Get
            Set
                Me.updateexpensesField = value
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

        ''' <summary>
        ''' key sits on update_expensereport as an attribute, not as a child element; Nothing omits
        ''' it.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property

        ''' <summary>
        ''' DefaultValue tells the serializer to skip the attribute while the value equals [false],
        ''' so only another member makes set_nulls appear. On reading, a missing attribute leaves
        ''' the initializer's [false] in place.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(),
     System.ComponentModel.DefaultValueAttribute(update_expensereportSet_nulls.[false])>
        Public Property set_nulls() As update_expensereportSet_nulls
            Get
                Return Me.set_nullsField
            End Get
            Set
                Me.set_nullsField = value
            End Set
        End Property

        ''' <summary>
        ''' Follows the same omission rule as set_nulls but independently; setting one flag does not
        ''' change the other.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(),
     System.ComponentModel.DefaultValueAttribute(update_expensereportExternalkey.[false])>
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
    ''' Has the same fields as expense, in the same order, plus a line_num attribute. It is a
    ''' separate class, so any field added to or reordered in expense must be repeated here by hand.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://tempuri.org/api.v2.1"),
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class updateexpense
            Inherits Object

        Private itemField As String

        ''' <summary>
        ''' Uses its own choice enum type, distinct from the one on expense, so the two
        ''' discriminators are declared and set separately.
        ''' </summary>
        Private itemElementNameField As ItemChoiceType20

        Private amountField As String

        Private currencyField As String

        Private trx_amountField As String

        Private exchratedateField As exchratedate

        Private exchratetypeField As String

        Private exchrateField As String

        Private expensedateField As expensedate

        Private memoField As String

        Private form1099Field As String

        Private paidforField As String

        Private locationidField As String

        Private departmentidField As String

        Private customfieldsField() As customfield

        Private projectidField As String

        Private customeridField As String

        Private vendoridField As String

        Private employeeidField As String

        Private itemidField As String

        Private classidField As String

        Private billableField As String

        ''' <summary>
        ''' line_num is a string attribute; nothing here checks that it is numeric or unique across
        ''' the updateexpenses entries.
        ''' </summary>
        Private line_numField As String

        ''' <summary>
        ''' Choice handling is the same as expense.Item: ItemElementName picks expensetype or
        ''' glaccountno on write and is set from the element name on read.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("expensetype", GetType(String)),
     System.Xml.Serialization.XmlElementAttribute("glaccountno", GetType(String)),
     System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>
        Public Property Item() As String
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property

        ''' <summary>
        ''' Never written to the XML; it only steers Item's element name and must keep this exact
        ''' name for the choice identifier.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property ItemElementName() As ItemChoiceType20
            Get
                Return Me.itemElementNameField
            End Get
            Set
                Me.itemElementNameField = value
            End Set
        End Property

        Public Property amount() As String
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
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

        Public Property trx_amount() As String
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

        Public Property exchratetype() As String
            Get
                Return Me.exchratetypeField
            End Get
            Set
                Me.exchratetypeField = value
            End Set
        End Property

        Public Property exchrate() As String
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

        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
            End Set
        End Property

        Public Property form1099() As String
            Get
                Return Me.form1099Field
            End Get
            Set
                Me.form1099Field = value
            End Set
        End Property

        Public Property paidfor() As String
            Get
                Return Me.paidforField
            End Get
            Set
                Me.paidforField = value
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

        Public Property departmentid() As String
            Get
                Return Me.departmentidField
            End Get
            Set
                Me.departmentidField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set
                Me.customfieldsField = value
            End Set
        End Property

        Public Property projectid() As String
            Get
                Return Me.projectidField
            End Get
            Set
                Me.projectidField = value
            End Set
        End Property

        Public Property customerid() As String
            Get
                Return Me.customeridField
            End Get
            Set
                Me.customeridField = value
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

        Public Property employeeid() As String
            Get
                Return Me.employeeidField
            End Get
            Set
                Me.employeeidField = value
            End Set
        End Property

        Public Property itemid() As String
            Get
                Return Me.itemidField
            End Get
            Set
                Me.itemidField = value
            End Set
        End Property

        Public Property classid() As String
            Get
                Return Me.classidField
            End Get
            Set
                Me.classidField = value
            End Set
        End Property

        Public Property billable() As String
            Get
                Return Me.billableField
            End Get
            Set
                Me.billableField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as an attribute of the updateexpense element rather than as a child; Nothing
        ''' omits it.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property line_num() As String
            Get
                Return Me.line_numField
            End Get
            Set
                Me.line_numField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Delete request carried entirely in attributes: key, plus an externalkey flag that is omitted
    ''' while it equals [false]. An instance with only key set serializes to an empty element with
    ''' just a key attribute.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://tempuri.org/api.v2.1"),
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class delete_expensereport
            Inherits Object

        Private keyField As String

        ''' <summary>
        ''' The field initializer and the DefaultValue both use [false]. If only one changed, a new
        ''' instance would emit the attribute, or a document without it would read back a value that
        ''' disagrees with the written default.
        ''' </summary>
        Private externalkeyField As delete_expensereportExternalkey = delete_expensereportExternalkey.[false]

        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(),
     System.ComponentModel.DefaultValueAttribute(delete_expensereportExternalkey.[false])>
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
    ''' Reversal request: key as an attribute, with datereversed and description as child elements.
    ''' Unlike the delete and get requests, it has no externalkey flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://tempuri.org/api.v2.1"),
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class reverse_expensereport
            Inherits Object

        ''' <summary>
        ''' datereversed is a structured object written as its own element; Nothing omits it, and
        ''' nothing here requires it.
        ''' </summary>
        Private datereversedField As datereversed

        Private descriptionField As String

        Private keyField As String

        Public Property datereversed() As datereversed
            Get
                Return Me.datereversedField
            End Get
            Set
                Me.datereversedField = value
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

        <System.Xml.Serialization.XmlAttributeAttribute()>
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
    ''' Read request shaped like delete_expensereport: a key attribute and a defaulted externalkey
    ''' attribute. It has no child elements, so it always serializes as an empty element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://tempuri.org/api.v2.1"),
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class get_expensereport
            Inherits Object

        Private keyField As String

        ''' <summary>
        ''' Defaults to [false] for the same reason as on delete_expensereport, keeping the
        ''' attribute out of output unless changed.
        ''' </summary>
        Private externalkeyField As get_expensereportExternalkey = get_expensereportExternalkey.[false]

        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(),
     System.ComponentModel.DefaultValueAttribute(get_expensereportExternalkey.[false])>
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
    ''' Header of an adjustment report. Compared with create_expensereport, it adds adjustmentno and
    ''' docnumber and drops expensereportno, state, memo, externalid and header custom fields. Its
    ''' lines are expenseadjustment entries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://tempuri.org/api.v2.1"),
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class create_expenseadjustmentreport
            Inherits Object

        Private employeeidField As String

        Private datecreatedField As datecreated

        Private datepostedField As dateposted

        Private batchkeyField As String

        ''' <summary>
        ''' adjustmentno and docnumber are two separate strings written one after the other; nothing
        ''' here links or checks them.
        ''' </summary>
        Private adjustmentnoField As String

        Private docnumberField As String

        Private descriptionField As String

        Private basecurrField As String

        Private currencyField As String

        Private expenseadjustmentsField() As expenseadjustment

        Private supdocidField As String

        Public Property employeeid() As String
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

        Public Property dateposted() As dateposted
            Get
                Return Me.datepostedField
            End Get
            Set
                Me.datepostedField = value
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

        Public Property adjustmentno() As String
            Get
                Return Me.adjustmentnoField
            End Get
            Set
                Me.adjustmentnoField = value
            End Set
        End Property

        Public Property docnumber() As String
            Get
                Return Me.docnumberField
            End Get
            Set
                Me.docnumberField = value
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
        ''' Serialized as an expenseadjustments wrapper with one expenseadjustment child per entry,
        ''' placed before supdocid by declaration order. A Nothing array omits the wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("expenseadjustment", IsNullable:=False)>
        Public Property expenseadjustments() As expenseadjustment()
            Get
                Return Me.expenseadjustmentsField
            End Get
            Set
                Me.expenseadjustmentsField = value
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

    ''' <summary>
    ''' Adjustment line with the same either-or Item and ItemElementName pair as expense, but
    ''' without form1099, paidfor or billable. Its customfields is declared last, so the custom
    ''' fields come after classid rather than after departmentid.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://tempuri.org/api.v2.1"),
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class expenseadjustment
            Inherits Object

        Private itemField As String

        ''' <summary>
        ''' Discriminator with its own enum type. Left unset, it keeps that enum's default value,
        ''' which decides the name Item is written under.
        ''' </summary>
        Private itemElementNameField As ItemChoiceType21

        Private amountField As String

        Private currencyField As String

        Private trx_amountField As String

        Private exchratedateField As exchratedate

        Private exchratetypeField As String

        Private exchrateField As String

        Private expensedateField As expensedate

        Private memoField As String

        Private locationidField As String

        Private departmentidField As String

        Private projectidField As String

        Private customeridField As String

        Private vendoridField As String

        Private employeeidField As String

        Private itemidField As String

        Private classidField As String

        Private customfieldsField() As customfield

        ''' <summary>
        ''' Same choice mechanism as expense.Item: ItemElementName picks expensetype or glaccountno
        ''' on write and is filled from the element found on read.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("expensetype", GetType(String)),
     System.Xml.Serialization.XmlElementAttribute("glaccountno", GetType(String)),
     System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>
        Public Property Item() As String
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property ItemElementName() As ItemChoiceType21
            Get
                Return Me.itemElementNameField
            End Get
            Set
                Me.itemElementNameField = value
            End Set
        End Property

        Public Property amount() As String
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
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

        Public Property trx_amount() As String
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

        Public Property exchratetype() As String
            Get
                Return Me.exchratetypeField
            End Get
            Set
                Me.exchratetypeField = value
            End Set
        End Property

        Public Property exchrate() As String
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

        Public Property memo() As String
            Get
                Return Me.memoField
            End Get
            Set
                Me.memoField = value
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

        Public Property departmentid() As String
            Get
                Return Me.departmentidField
            End Get
            Set
                Me.departmentidField = value
            End Set
        End Property

        Public Property projectid() As String
            Get
                Return Me.projectidField
            End Get
            Set
                Me.projectidField = value
            End Set
        End Property

        Public Property customerid() As String
            Get
                Return Me.customeridField
            End Get
            Set
                Me.customeridField = value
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

        Public Property employeeid() As String
            Get
                Return Me.employeeidField
            End Get
            Set
                Me.employeeidField = value
            End Set
        End Property

        Public Property itemid() As String
            Get
                Return Me.itemidField
            End Get
            Set
                Me.itemidField = value
            End Set
        End Property

        Public Property classid() As String
            Get
                Return Me.classidField
            End Get
            Set
                Me.classidField = value
            End Set
        End Property

        ''' <summary>
        ''' Declared last, so this wrapper is the final child of each expenseadjustment element.
        ''' Moving it to match expense would change the element order in the output.
        ''' </summary>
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
End Namespace


#End Region
