' Defines data classes that XmlSerializer turns into XML elements and back, each able to stand as
' its own root element in one shared schema namespace. Every class pairs a private backing field
' with a public property that only reads or writes that field. An object therefore serializes
' exactly as the caller filled it, with no defaults, no checks and no derived values. Nested
' records are typed as other classes, and repeated children are arrays, written inside a wrapper
' element or, where XmlElementAttribute is used, straight into the parent. A property left Nothing
' produces no element, so a caller sends only the fields it means to set.
Namespace API21

''' <summary>
''' A project record. XmlRootAttribute lets a project be serialized alone as a root element named
''' project in the schema namespace, and AnonymousType marks its schema type as unnamed. No
''' constructor is declared, so XmlSerializer calls the implicit public parameterless one when
''' reading. Every field then starts as Nothing and stays so unless a matching element is present.
''' SerializableAttribute also allows runtime serialization of the private fields, and
''' DebuggerStepThrough makes the debugger step over these accessors.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class project
    
    ''' <summary>
    ''' Text, like nearly every scalar in this file. While it is Nothing the serializer writes no
    ''' key element at all, and when reading, a missing key element leaves it Nothing.
    ''' </summary>
    Private keyField As String
    
    Private nameField As String
    
    Private descriptionField As String
    
    ''' <summary>
    ''' The parent project is given as identifier text. Nothing here resolves it or checks that it
    ''' differs from key, so a project naming itself as its own parent is stored and written as
    ''' given.
    ''' </summary>
    Private parentidField As String
    
    ''' <summary>
    ''' A setting held as a String, not a Boolean, so whatever spelling the caller assigns is
    ''' written unchanged and no conversion happens in either direction.
    ''' </summary>
    Private invoicewithparentField As String
    
    Private projectcategoryField As String
    
    Private projecttypeField As String
    
    Private projectstatusField As String
    
    ''' <summary>
    ''' Links to a customer by identifier text only. No customer object is nested, so the customer's
    ''' own fields never appear inside a project element.
    ''' </summary>
    Private customeridField As String
    
    Private manageridField As String
    
    Private custuseridField As String
    
    Private salescontactidField As String
    
    ''' <summary>
    ''' Typed as the begindate class instead of a string, so the date goes out as a nested begindate
    ''' element whose inner layout that class decides. Nothing drops the whole element. The
    ''' timesheet class uses the same type, so changing begindate changes both records' XML.
    ''' </summary>
    Private begindateField As begindate
    
    ''' <summary>
    ''' Follows the same pattern as begindateField, using the enddate class, which timesheet and
    ''' employee also use.
    ''' </summary>
    Private enddateField As enddate
    
    Private departmentidField As String
    
    Private locationidField As String
    
    Private classidField As String
    
    Private currencyField As String
    
    Private sonumberField As String
    
    Private ponumberField As String
    
    ''' <summary>
    ''' An amount held as text and copied into the element verbatim. Setting it to 1500.00 writes
    ''' 1500.00 with no rounding, culture formatting or range check. The class never parses it, so a
    ''' value that is not a number is written just the same.
    ''' </summary>
    Private poamountField As String
    
    Private pqnumberField As String
    
    Private whenmodifiedField As String
    
    ''' <summary>
    ''' budgetamount, budgetedcost and budgetqty are separate strings. None is derived from another,
    ''' and nothing checks that they agree or are numeric.
    ''' </summary>
    Private budgetamountField As String
    
    Private budgetedcostField As String
    
    Private budgetqtyField As String
    
    Private userrestrictionsField As String
    
    Private obspercentcompleteField As String
    
    Private budgetidField As String
    
    ''' <summary>
    ''' Each rate here is followed by a matching pricing field (billing, expense, poap). The pairs
    ''' are set independently, and the class does not keep rate and pricing consistent.
    ''' </summary>
    Private billingrateField As String
    
    Private billingpricingField As String
    
    Private expenserateField As String
    
    Private expensepricingField As String
    
    Private poaprateField As String
    
    Private poappricingField As String
    
    Private statusField As String
    
    ''' <summary>
    ''' Repeated projectresource children. Through the XmlArrayItemAttribute on its property they
    ''' are written inside a projectresources wrapper, one projectresource element per entry. Three
    ''' entries give three children, an empty array gives a wrapper with no children, and Nothing
    ''' omits the wrapper.
    ''' </summary>
    Private projectresourcesField() As projectresource
    
    ''' <summary>
    ''' The property name is the XML element name and is matched with case when reading. Renaming
    ''' key, even just its case, renames the element, and existing XML that uses the old name then
    ''' reads back as Nothing. The same holds for the other properties that carry no element-name
    ''' attribute.
    ''' </summary>
    Public Property key() As String
        Get
            Return Me.keyField
        End Get
        Set
            Me.keyField = value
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
    
    Public Property description() As String
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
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
    
    Public Property invoicewithparent() As String
        Get
            Return Me.invoicewithparentField
        End Get
        Set
            Me.invoicewithparentField = value
        End Set
    End Property
    
    Public Property projectcategory() As String
        Get
            Return Me.projectcategoryField
        End Get
        Set
            Me.projectcategoryField = value
        End Set
    End Property
    
    Public Property projecttype() As String
        Get
            Return Me.projecttypeField
        End Get
        Set
            Me.projecttypeField = value
        End Set
    End Property
    
    Public Property projectstatus() As String
        Get
            Return Me.projectstatusField
        End Get
        Set
            Me.projectstatusField = value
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
    
    Public Property managerid() As String
        Get
            Return Me.manageridField
        End Get
        Set
            Me.manageridField = value
        End Set
    End Property
    
    Public Property custuserid() As String
        Get
            Return Me.custuseridField
        End Get
        Set
            Me.custuseridField = value
        End Set
    End Property
    
    Public Property salescontactid() As String
        Get
            Return Me.salescontactidField
        End Get
        Set
            Me.salescontactidField = value
        End Set
    End Property
    
    Public Property begindate() As begindate
        Get
            Return Me.begindateField
        End Get
        Set
            Me.begindateField = value
        End Set
    End Property
    
    Public Property enddate() As enddate
        Get
            Return Me.enddateField
        End Get
        Set
            Me.enddateField = value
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
    
    Public Property locationid() As String
        Get
            Return Me.locationidField
        End Get
        Set
            Me.locationidField = value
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
    
    Public Property currency() As String
        Get
            Return Me.currencyField
        End Get
        Set
            Me.currencyField = value
        End Set
    End Property
    
    Public Property sonumber() As String
        Get
            Return Me.sonumberField
        End Get
        Set
            Me.sonumberField = value
        End Set
    End Property
    
    Public Property ponumber() As String
        Get
            Return Me.ponumberField
        End Get
        Set
            Me.ponumberField = value
        End Set
    End Property
    
    Public Property poamount() As String
        Get
            Return Me.poamountField
        End Get
        Set
            Me.poamountField = value
        End Set
    End Property
    
    Public Property pqnumber() As String
        Get
            Return Me.pqnumberField
        End Get
        Set
            Me.pqnumberField = value
        End Set
    End Property
    
    Public Property whenmodified() As String
        Get
            Return Me.whenmodifiedField
        End Get
        Set
            Me.whenmodifiedField = value
        End Set
    End Property
    
    Public Property budgetamount() As String
        Get
            Return Me.budgetamountField
        End Get
        Set
            Me.budgetamountField = value
        End Set
    End Property
    
    Public Property budgetedcost() As String
        Get
            Return Me.budgetedcostField
        End Get
        Set
            Me.budgetedcostField = value
        End Set
    End Property
    
    Public Property budgetqty() As String
        Get
            Return Me.budgetqtyField
        End Get
        Set
            Me.budgetqtyField = value
        End Set
    End Property
    
    Public Property userrestrictions() As String
        Get
            Return Me.userrestrictionsField
        End Get
        Set
            Me.userrestrictionsField = value
        End Set
    End Property
    
    Public Property obspercentcomplete() As String
        Get
            Return Me.obspercentcompleteField
        End Get
        Set
            Me.obspercentcompleteField = value
        End Set
    End Property
    
    Public Property budgetid() As String
        Get
            Return Me.budgetidField
        End Get
        Set
            Me.budgetidField = value
        End Set
    End Property
    
    Public Property billingrate() As String
        Get
            Return Me.billingrateField
        End Get
        Set
            Me.billingrateField = value
        End Set
    End Property
    
    Public Property billingpricing() As String
        Get
            Return Me.billingpricingField
        End Get
        Set
            Me.billingpricingField = value
        End Set
    End Property
    
    Public Property expenserate() As String
        Get
            Return Me.expenserateField
        End Get
        Set
            Me.expenserateField = value
        End Set
    End Property
    
    Public Property expensepricing() As String
        Get
            Return Me.expensepricingField
        End Get
        Set
            Me.expensepricingField = value
        End Set
    End Property
    
    Public Property poaprate() As String
        Get
            Return Me.poaprateField
        End Get
        Set
            Me.poaprateField = value
        End Set
    End Property
    
    Public Property poappricing() As String
        Get
            Return Me.poappricingField
        End Get
        Set
            Me.poappricingField = value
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
    
    ''' <summary>
    ''' Names each array item projectresource and, with IsNullable false, rules out an xsi:nil
    ''' marker for an item. The wrapper element itself still takes the property name
    ''' projectresources.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("projectresource", IsNullable:=false)>  _
    Public Property projectresources() As projectresource()
        Get
            ' Hands back the stored array itself, not a copy, so changing an entry through the
            ' returned reference changes this project's data.
            Return Me.projectresourcesField
        End Get
        Set
            ' Keeps the caller's array reference. If the caller edits that array later, the change
            ' shows up when this project is serialized.
            Me.projectresourcesField = value
        End Set
    End Property
End Class

''' <summary>
''' A task record, serializable alone as a task root element in the same namespace as project. It
''' refers to its project through projectid text and to a parent through parenttaskname, never
''' through object references. A task is therefore flat, and each task can be written or read on its
''' own. Its dates use pbegindate and penddate rather than the begindate and enddate classes that
''' project uses, so changes to one pair of date classes do not carry over to the other.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class task
    
    Private keyField As String
    
    ''' <summary>
    ''' Identifier text for the owning project; nothing checks that a project with this key exists.
    ''' </summary>
    Private projectidField As String
    
    Private nameField As String
    
    Private tasknoField As String
    
    Private descriptionField As String
    
    ''' <summary>
    ''' A flag kept as text; the class treats it like any other string.
    ''' </summary>
    Private ismilestoneField As String
    
    ''' <summary>
    ''' The parent task is given by name, not by key, as a string, and the class does no lookup.
    ''' </summary>
    Private parenttasknameField As String
    
    Private budgetqtyField As String
    
    Private estqtyField As String
    
    Private priorityField As String
    
    ''' <summary>
    ''' A nested pbegindate object, written as a pbegindate element; Nothing omits it. penddateField
    ''' below works the same way.
    ''' </summary>
    Private pbegindateField As pbegindate
    
    Private penddateField As penddate
    
    ''' <summary>
    ''' percentcomplete and obspercentcomplete are two separate strings. Setting one leaves the
    ''' other unchanged, and neither is limited to a range such as 0 to 100.
    ''' </summary>
    Private percentcompleteField As String
    
    Private taskstatusField As String
    
    Private utilizedField As String
    
    Private billableField As String
    
    Private itemidField As String
    
    Private timetypeField As String
    
    Private obspercentcompleteField As String
    
    ''' <summary>
    ''' Plain strings rather than objects. The XmlArrayItemAttribute on the property names each item
    ''' employeeid. An array holding E1 and E2 is written as a taskresources element containing
    ''' employeeid E1 and employeeid E2, in array order. Nothing omits taskresources.
    ''' </summary>
    Private taskresourcesField() As String
    
    Public Property key() As String
        Get
            Return Me.keyField
        End Get
        Set
            Me.keyField = value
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
    
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
        End Set
    End Property
    
    Public Property taskno() As String
        Get
            Return Me.tasknoField
        End Get
        Set
            Me.tasknoField = value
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
    
    Public Property ismilestone() As String
        Get
            Return Me.ismilestoneField
        End Get
        Set
            Me.ismilestoneField = value
        End Set
    End Property
    
    Public Property parenttaskname() As String
        Get
            Return Me.parenttasknameField
        End Get
        Set
            Me.parenttasknameField = value
        End Set
    End Property
    
    Public Property budgetqty() As String
        Get
            Return Me.budgetqtyField
        End Get
        Set
            Me.budgetqtyField = value
        End Set
    End Property
    
    Public Property estqty() As String
        Get
            Return Me.estqtyField
        End Get
        Set
            Me.estqtyField = value
        End Set
    End Property
    
    Public Property priority() As String
        Get
            Return Me.priorityField
        End Get
        Set
            Me.priorityField = value
        End Set
    End Property
    
    Public Property pbegindate() As pbegindate
        Get
            Return Me.pbegindateField
        End Get
        Set
            Me.pbegindateField = value
        End Set
    End Property
    
    Public Property penddate() As penddate
        Get
            Return Me.penddateField
        End Get
        Set
            Me.penddateField = value
        End Set
    End Property
    
    Public Property percentcomplete() As String
        Get
            Return Me.percentcompleteField
        End Get
        Set
            Me.percentcompleteField = value
        End Set
    End Property
    
    Public Property taskstatus() As String
        Get
            Return Me.taskstatusField
        End Get
        Set
            Me.taskstatusField = value
        End Set
    End Property
    
    Public Property utilized() As String
        Get
            Return Me.utilizedField
        End Get
        Set
            Me.utilizedField = value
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
    
    Public Property itemid() As String
        Get
            Return Me.itemidField
        End Get
        Set
            Me.itemidField = value
        End Set
    End Property
    
    Public Property timetype() As String
        Get
            Return Me.timetypeField
        End Get
        Set
            Me.timetypeField = value
        End Set
    End Property
    
    Public Property obspercentcomplete() As String
        Get
            Return Me.obspercentcompleteField
        End Get
        Set
            Me.obspercentcompleteField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The item name employeeid differs from the property name, so the wrapper is taskresources
    ''' while each child is employeeid. A reader expecting taskresource children would see none.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("employeeid", IsNullable:=false)>  _
    Public Property taskresources() As String()
        Get
            ' Returns the live array, not a copy, so edits made through it change this task.
            Return Me.taskresourcesField
        End Get
        Set
            Me.taskresourcesField = value
        End Set
    End Property
End Class

''' <summary>
''' Bracketed because Class is a reserved word in Visual Basic. The brackets are not part of the
''' name, so the type and its root element are both called class, and code elsewhere has to write
''' [class] to refer to it. It holds only text values, with no nested objects or arrays, so its XML
''' is a flat list of child elements.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class [class]
    
    Private keyField As String
    
    Private classidField As String
    
    Private nameField As String
    
    Private descriptionField As String
    
    ''' <summary>
    ''' The parent is given as identifier text, as in project; the class does no resolution or cycle
    ''' check.
    ''' </summary>
    Private parentidField As String
    
    Private whenmodifiedField As String
    
    Private statusField As String
    
    Public Property key() As String
        Get
            Return Me.keyField
        End Get
        Set
            Me.keyField = value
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
    
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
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
    
    Public Property parentid() As String
        Get
            Return Me.parentidField
        End Get
        Set
            Me.parentidField = value
        End Set
    End Property
    
    Public Property whenmodified() As String
        Get
            Return Me.whenmodifiedField
        End Get
        Set
            Me.whenmodifiedField = value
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
End Class

''' <summary>
''' A timesheet record holding employeeid, a begindate and enddate span, and the timesheetitem
''' entries. It shares the begindate and enddate classes with project, so their XML shape is the
''' same in both places. A timesheet whose timesheetitems is Nothing serializes with no entries and
''' no wrapper.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class timesheet
    
    Private keyField As String
    
    Private titleField As String
    
    Private employeeidField As String
    
    Private begindateField As begindate
    
    Private enddateField As enddate
    
    Private periodtypeField As String
    
    ''' <summary>
    ''' An array of timesheetitem objects, written one timesheetitem element per entry inside
    ''' timesheetitems, in array order. An empty array still writes the wrapper.
    ''' </summary>
    Private timesheetitemsField() As timesheetitem
    
    Public Property key() As String
        Get
            Return Me.keyField
        End Get
        Set
            Me.keyField = value
        End Set
    End Property
    
    Public Property title() As String
        Get
            Return Me.titleField
        End Get
        Set
            Me.titleField = value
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
    
    Public Property begindate() As begindate
        Get
            Return Me.begindateField
        End Get
        Set
            Me.begindateField = value
        End Set
    End Property
    
    Public Property enddate() As enddate
        Get
            Return Me.enddateField
        End Get
        Set
            Me.enddateField = value
        End Set
    End Property
    
    Public Property periodtype() As String
        Get
            Return Me.periodtypeField
        End Get
        Set
            Me.periodtypeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlArrayItemAttribute("timesheetitem", IsNullable:=false)>  _
    Public Property timesheetitems() As timesheetitem()
        Get
            Return Me.timesheetitemsField
        End Get
        Set
            Me.timesheetitemsField = value
        End Set
    End Property
End Class

''' <summary>
''' A customer record with four single nested objects (primary, billto, shipto, contactinfo) and
''' three arrays: deliveryoptions of strings, contactlist of contactitem and customfields of
''' customfield. Unlike project or task it has no key member and is identified by customerid.
''' contactitem and customfield are the same classes employee uses, so a change to either affects
''' both records.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class customer
    
    ''' <summary>
    ''' The only identifier on a customer. Nothing prevents two customer objects from carrying the
    ''' same value.
    ''' </summary>
    Private customeridField As String
    
    Private nameField As String
    
    Private parentidField As String
    
    Private termnameField As String
    
    Private custrepidField As String
    
    Private shippingmethodField As String
    
    Private custtypeField As String
    
    Private taxidField As String
    
    ''' <summary>
    ''' creditlimit and totaldue are text. The class neither parses them nor checks totaldue against
    ''' creditlimit.
    ''' </summary>
    Private creditlimitField As String
    
    Private totaldueField As String
    
    Private territoryidField As String
    
    Private resalenoField As String
    
    ''' <summary>
    ''' Strings written as one deliveryoption element each inside deliveryoptions. A repeated value
    ''' is written twice, since nothing removes duplicates.
    ''' </summary>
    Private deliveryoptionsField() As String
    
    Private accountlabelField As String
    
    Private glaccountnoField As String
    
    Private glgroupField As String
    
    Private commentsField As String
    
    Private whenmodifiedField As String
    
    Private statusField As String
    
    Private currencyField As String
    
    ''' <summary>
    ''' A nested primary object, written as a primary element containing whatever that class holds;
    ''' Nothing omits it.
    ''' </summary>
    Private primaryField As primary
    
    ''' <summary>
    ''' billto and shipto (next field) are separate objects of separate classes, so setting one does
    ''' not fill in the other.
    ''' </summary>
    Private billtoField As billto
    
    Private shiptoField As shipto
    
    ''' <summary>
    ''' A nested contactinfo object, independent of the contactlist array below.
    ''' </summary>
    Private contactinfoField As contactinfo
    
    Private vsoepricelistField As String
    
    ''' <summary>
    ''' contactitem entries written under a contactlist wrapper, one contactitem element each, in
    ''' array order.
    ''' </summary>
    Private contactlistField() As contactitem
    
    Private pricelistField As String
    
    ''' <summary>
    ''' customfield entries under a customfields wrapper. employee holds the same kind of array, so
    ''' both records serialize custom fields identically.
    ''' </summary>
    Private customfieldsField() As customfield
    
    Private supdocidField As String
    
    Public Property customerid() As String
        Get
            Return Me.customeridField
        End Get
        Set
            Me.customeridField = value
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
    
    Public Property custrepid() As String
        Get
            Return Me.custrepidField
        End Get
        Set
            Me.custrepidField = value
        End Set
    End Property
    
    Public Property shippingmethod() As String
        Get
            Return Me.shippingmethodField
        End Get
        Set
            Me.shippingmethodField = value
        End Set
    End Property
    
    Public Property custtype() As String
        Get
            Return Me.custtypeField
        End Get
        Set
            Me.custtypeField = value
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
    
    Public Property totaldue() As String
        Get
            Return Me.totaldueField
        End Get
        Set
            Me.totaldueField = value
        End Set
    End Property
    
    Public Property territoryid() As String
        Get
            Return Me.territoryidField
        End Get
        Set
            Me.territoryidField = value
        End Set
    End Property
    
    Public Property resaleno() As String
        Get
            Return Me.resalenoField
        End Get
        Set
            Me.resalenoField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlArrayItemAttribute("deliveryoption", IsNullable:=false)>  _
    Public Property deliveryoptions() As String()
        Get
            Return Me.deliveryoptionsField
        End Get
        Set
            Me.deliveryoptionsField = value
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
    
    Public Property glaccountno() As String
        Get
            Return Me.glaccountnoField
        End Get
        Set
            Me.glaccountnoField = value
        End Set
    End Property
    
    Public Property glgroup() As String
        Get
            Return Me.glgroupField
        End Get
        Set
            Me.glgroupField = value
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
    
    Public Property whenmodified() As String
        Get
            Return Me.whenmodifiedField
        End Get
        Set
            Me.whenmodifiedField = value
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
    
    Public Property billto() As billto
        Get
            Return Me.billtoField
        End Get
        Set
            Me.billtoField = value
        End Set
    End Property
    
    Public Property shipto() As shipto
        Get
            Return Me.shiptoField
        End Get
        Set
            Me.shiptoField = value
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
    
    Public Property vsoepricelist() As String
        Get
            Return Me.vsoepricelistField
        End Get
        Set
            Me.vsoepricelistField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The item name contactitem matches what employee uses for its own contactlist, so the two
    ''' lists' XML is alike.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("contactitem", IsNullable:=false)>  _
    Public Property contactlist() As contactitem()
        Get
            ' Returns the stored array itself. Arrays cannot grow in place, so to add a contact a
            ' caller must build a new array and assign it through the setter.
            Return Me.contactlistField
        End Get
        Set
            Me.contactlistField = value
        End Set
    End Property
    
    Public Property pricelist() As String
        Get
            Return Me.pricelistField
        End Get
        Set
            Me.pricelistField = value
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
''' Pairs a customer identifier and name with a visibility object. It stands apart from customer: no
''' property of customer refers to it, so it is serialized and read as its own root element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class customervisibility
    
    Private customeridField As String
    
    Private nameField As String
    
    ''' <summary>
    ''' A nested visibility object, written as a visibility element; Nothing omits it.
    ''' </summary>
    Private visibilityField As visibility
    
    Public Property customerid() As String
        Get
            Return Me.customeridField
        End Get
        Set
            Me.customeridField = value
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
''' Holds five text values and nothing nested, so its XML is a flat element list under a
''' customerppackage root. The class name as spelled is also the element name, and a reader using
''' another spelling would not match it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class customerppackage
    
    Private nameField As String
    
    Private descriptionField As String
    
    Private authorField As String
    
    Private intacctidField As String
    
    ''' <summary>
    ''' Kept as text like the rest; the class attaches no meaning to its value.
    ''' </summary>
    Private signedField As String
    
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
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
    
    Public Property author() As String
        Get
            Return Me.authorField
        End Get
        Set
            Me.authorField = value
        End Set
    End Property
    
    Public Property intacctid() As String
        Get
            Return Me.intacctidField
        End Get
        Set
            Me.intacctidField = value
        End Set
    End Property
    
    Public Property signed() As String
        Get
            Return Me.signedField
        End Get
        Set
            Me.signedField = value
        End Set
    End Property
End Class

''' <summary>
''' An employee record. Dates come as three nested objects: birthdate, startdate and enddate, the
''' last shared with project and timesheet. Personal details are one personalinfo object, and the
''' contactlist and customfields arrays use the same item classes as customer. Everything else,
''' including flags and 1099 settings, is text, so the serializer writes whatever was assigned.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class employee
    
    ''' <summary>
    ''' Identifier text. timesheet and expensereport each carry an employeeid string of their own,
    ''' and nothing here connects them.
    ''' </summary>
    Private employeeidField As String
    
    Private ssnField As String
    
    Private titleField As String
    
    Private locationidField As String
    
    Private departmentidField As String
    
    Private classidField As String
    
    Private supervisoridField As String
    
    ''' <summary>
    ''' A nested birthdate object; Nothing leaves out the birthdate element.
    ''' </summary>
    Private birthdateField As birthdate
    
    Private startdateField As startdate
    
    Private enddateField As enddate
    
    Private terminationtypeField As String
    
    Private employeetypeField As String
    
    Private genderField As String
    
    Private whenmodifiedField As String
    
    Private statusField As String
    
    ''' <summary>
    ''' XML names may contain digits after a leading letter, so name1099, form1099type and
    ''' form1099box are valid element names and are written as spelled.
    ''' </summary>
    Private name1099Field As String
    
    Private form1099typeField As String
    
    Private form1099boxField As String
    
    Private currencyField As String
    
    Private earningtypenameField As String
    
    ''' <summary>
    ''' A nested personalinfo object; its contents are written under a personalinfo element.
    ''' </summary>
    Private personalinfoField As personalinfo
    
    ''' <summary>
    ''' The same contactitem array shape as customer.contactlist, written under contactlist.
    ''' </summary>
    Private contactlistField() As contactitem
    
    Private paymentnotifyField As String
    
    Private customfieldsField() As customfield
    
    ''' <summary>
    ''' Text like the other flags, with no conversion to Boolean.
    ''' </summary>
    Private mergepaymentreqField As String
    
    Public Property employeeid() As String
        Get
            Return Me.employeeidField
        End Get
        Set
            Me.employeeidField = value
        End Set
    End Property
    
    Public Property ssn() As String
        Get
            Return Me.ssnField
        End Get
        Set
            Me.ssnField = value
        End Set
    End Property
    
    Public Property title() As String
        Get
            Return Me.titleField
        End Get
        Set
            Me.titleField = value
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
    
    Public Property classid() As String
        Get
            Return Me.classidField
        End Get
        Set
            Me.classidField = value
        End Set
    End Property
    
    Public Property supervisorid() As String
        Get
            Return Me.supervisoridField
        End Get
        Set
            Me.supervisoridField = value
        End Set
    End Property
    
    Public Property birthdate() As birthdate
        Get
            Return Me.birthdateField
        End Get
        Set
            Me.birthdateField = value
        End Set
    End Property
    
    Public Property startdate() As startdate
        Get
            Return Me.startdateField
        End Get
        Set
            Me.startdateField = value
        End Set
    End Property
    
    Public Property enddate() As enddate
        Get
            Return Me.enddateField
        End Get
        Set
            Me.enddateField = value
        End Set
    End Property
    
    Public Property terminationtype() As String
        Get
            Return Me.terminationtypeField
        End Get
        Set
            Me.terminationtypeField = value
        End Set
    End Property
    
    Public Property employeetype() As String
        Get
            Return Me.employeetypeField
        End Get
        Set
            Me.employeetypeField = value
        End Set
    End Property
    
    Public Property gender() As String
        Get
            Return Me.genderField
        End Get
        Set
            Me.genderField = value
        End Set
    End Property
    
    Public Property whenmodified() As String
        Get
            Return Me.whenmodifiedField
        End Get
        Set
            Me.whenmodifiedField = value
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
    
    Public Property currency() As String
        Get
            Return Me.currencyField
        End Get
        Set
            Me.currencyField = value
        End Set
    End Property
    
    Public Property earningtypename() As String
        Get
            Return Me.earningtypenameField
        End Get
        Set
            Me.earningtypenameField = value
        End Set
    End Property
    
    Public Property personalinfo() As personalinfo
        Get
            Return Me.personalinfoField
        End Get
        Set
            Me.personalinfoField = value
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
    
    Public Property paymentnotify() As String
        Get
            Return Me.paymentnotifyField
        End Get
        Set
            Me.paymentnotifyField = value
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
    
    Public Property mergepaymentreq() As String
        Get
            Return Me.mergepaymentreqField
        End Get
        Set
            Me.mergepaymentreqField = value
        End Set
    End Property
End Class

''' <summary>
''' Currency and exchange-rate data, all held as text. The underscores in names such as
''' exch_rate_date are kept in the element names, so those elements must carry underscores in any
''' XML read or written. No code here computes amount from exchange_rate or checks the rate date.
''' The class has no nested objects or arrays.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class expenseexchinfo
    
    Private currencyField As String
    
    Private amountField As String
    
    Private exch_rate_dateField As String
    
    Private exch_rate_type_idField As String
    
    ''' <summary>
    ''' exchange_rate and user_exchrate are separate strings. The class does not choose between them
    ''' or check that they agree.
    ''' </summary>
    Private exchange_rateField As String
    
    Private user_exchrateField As String
    
    Public Property currency() As String
        Get
            Return Me.currencyField
        End Get
        Set
            Me.currencyField = value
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
    
    Public Property exch_rate_date() As String
        Get
            Return Me.exch_rate_dateField
        End Get
        Set
            Me.exch_rate_dateField = value
        End Set
    End Property
    
    Public Property exch_rate_type_id() As String
        Get
            Return Me.exch_rate_type_idField
        End Get
        Set
            Me.exch_rate_type_idField = value
        End Set
    End Property
    
    Public Property exchange_rate() As String
        Get
            Return Me.exchange_rateField
        End Get
        Set
            Me.exchange_rateField = value
        End Set
    End Property
    
    Public Property user_exchrate() As String
        Get
            Return Me.user_exchrateField
        End Get
        Set
            Me.user_exchrateField = value
        End Set
    End Property
End Class

''' <summary>
''' An expense report with its dates as datecreated and datepaid objects, its totals as text and an
''' expenses array of expense entries. It can be a root element by itself or appear repeatedly
''' inside expensereportbatch. It keeps the same shape in both places, including its expenses
''' wrapper.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class expensereport
    
    Private keyField As String
    
    Private employeeidField As String
    
    Private datecreatedField As datecreated
    
    Private datepaidField As datepaid
    
    ''' <summary>
    ''' batchkey is only text. Placing a report in an expensereportbatch array nests it in that
    ''' batch's XML whatever batchkey holds, and nothing checks that the two agree.
    ''' </summary>
    Private batchkeyField As String
    
    Private expensereportnoField As String
    
    Private descriptionField As String
    
    Private statusField As String
    
    ''' <summary>
    ''' totalamount, totalpaid and totaldue are stored as given, and none is derived from the
    ''' others. An amount of 100.00 with 40.00 paid only shows 60.00 due if the caller also sets
    ''' totaldue to 60.00.
    ''' </summary>
    Private totalamountField As String
    
    Private totalpaidField As String
    
    Private totaldueField As String
    
    ''' <summary>
    ''' expense entries inside an expenses wrapper, one expense element each; totalamount is not
    ''' recomputed from them.
    ''' </summary>
    Private expensesField() As expense
    
    Public Property key() As String
        Get
            Return Me.keyField
        End Get
        Set
            Me.keyField = value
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
    
    Public Property datecreated() As datecreated
        Get
            Return Me.datecreatedField
        End Get
        Set
            Me.datecreatedField = value
        End Set
    End Property
    
    Public Property datepaid() As datepaid
        Get
            Return Me.datepaidField
        End Get
        Set
            Me.datepaidField = value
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
    
    Public Property status() As String
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
    
    Public Property totalamount() As String
        Get
            Return Me.totalamountField
        End Get
        Set
            Me.totalamountField = value
        End Set
    End Property
    
    Public Property totalpaid() As String
        Get
            Return Me.totalpaidField
        End Get
        Set
            Me.totalpaidField = value
        End Set
    End Property
    
    Public Property totaldue() As String
        Get
            Return Me.totaldueField
        End Get
        Set
            Me.totaldueField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlArrayItemAttribute("expense", IsNullable:=false)>  _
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
''' A batch of expense reports. Unlike the other arrays in this file, its reports use
''' XmlElementAttribute, so they are written straight under expensereportbatch with no wrapper. The
''' batch's totalamount is plain text and is not summed from the reports.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class expensereportbatch
    
    Private keyField As String
    
    Private batchtitleField As String
    
    Private datecreatedField As datecreated
    
    ''' <summary>
    ''' Kept as text; nothing converts it to Boolean or ties it to status.
    ''' </summary>
    Private openField As String
    
    Private statusField As String
    
    Private totalamountField As String
    
    ''' <summary>
    ''' The reports are written flat into the batch: two reports give two expensereport elements
    ''' directly under expensereportbatch. Both Nothing and an empty array give no elements, so the
    ''' XML cannot tell those two cases apart.
    ''' </summary>
    Private expensereportField() As expensereport
    
    Public Property key() As String
        Get
            Return Me.keyField
        End Get
        Set
            Me.keyField = value
        End Set
    End Property
    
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
    
    Public Property open() As String
        Get
            Return Me.openField
        End Get
        Set
            Me.openField = value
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
    
    Public Property totalamount() As String
        Get
            Return Me.totalamountField
        End Get
        Set
            Me.totalamountField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Using XmlElementAttribute instead of the array-item form is what removes the wrapper. With
    ''' the array form, the reports would sit one level deeper under a wrapper named after the
    ''' property.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("expensereport")>  _
    Public Property expensereport() As expensereport()
        Get
            ' Returns the stored array reference, so edits made through it change the batch.
            Return Me.expensereportField
        End Get
        Set
            Me.expensereportField = value
        End Set
    End Property
End Class

''' <summary>
''' Shaped like expensereport, with adjustmentno in place of expensereportno, no status member, and
''' expenseadjustment entries instead of expense. The datecreated and datepaid classes are the same
''' ones expensereport uses. expensereportbatch holds only expensereport objects, so an adjustment
''' report appears here only as its own root element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class expenseadjustmentreport
    
    Private keyField As String
    
    Private employeeidField As String
    
    Private datecreatedField As datecreated
    
    Private datepaidField As datepaid
    
    Private batchkeyField As String
    
    ''' <summary>
    ''' Text identifier for the adjustment; nothing checks that it is unique.
    ''' </summary>
    Private adjustmentnoField As String
    
    Private descriptionField As String
    
    Private totalamountField As String
    
    Private totalpaidField As String
    
    Private totaldueField As String
    
    ''' <summary>
    ''' expenseadjustment entries under an expenseadjustments wrapper, in array order. The report's
    ''' totals are not recomputed from them.
    ''' </summary>
    Private expenseadjustmentsField() As expenseadjustment
    
    Public Property key() As String
        Get
            Return Me.keyField
        End Get
        Set
            Me.keyField = value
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
    
    Public Property datecreated() As datecreated
        Get
            Return Me.datecreatedField
        End Get
        Set
            Me.datecreatedField = value
        End Set
    End Property
    
    Public Property datepaid() As datepaid
        Get
            Return Me.datepaidField
        End Get
        Set
            Me.datepaidField = value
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
    
    Public Property description() As String
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property
    
    Public Property totalamount() As String
        Get
            Return Me.totalamountField
        End Get
        Set
            Me.totalamountField = value
        End Set
    End Property
    
    Public Property totalpaid() As String
        Get
            Return Me.totalpaidField
        End Get
        Set
            Me.totalpaidField = value
        End Set
    End Property
    
    Public Property totaldue() As String
        Get
            Return Me.totaldueField
        End Get
        Set
            Me.totaldueField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlArrayItemAttribute("expenseadjustment", IsNullable:=false)>  _
    Public Property expenseadjustments() As expenseadjustment()
        Get
            Return Me.expenseadjustmentsField
        End Get
        Set
            Me.expenseadjustmentsField = value
        End Set
    End Property
End Class

''' <summary>
''' An expense type with a GL account and an offset GL account, both held as text. It is a flat
''' record with no nested objects or arrays. It neither checks the account numbers nor compares the
''' two accounts, so the same value in both is written as given.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class expensetypes
    
    ''' <summary>
    ''' A general ledger account number held as text. Leading zeros are kept, since it is never
    ''' parsed as a number.
    ''' </summary>
    Private glaccountnoField As String
    
    Private expensetypeField As String
    
    Private descriptionField As String
    
    ''' <summary>
    ''' The paired account is held separately; setting glaccountno does not fill this one.
    ''' </summary>
    Private offsetglaccountnoField As String
    
    Private statusField As String
    
    Public Property glaccountno() As String
        Get
            Return Me.glaccountnoField
        End Get
        Set
            Me.glaccountnoField = value
        End Set
    End Property
    
    Public Property expensetype() As String
        Get
            Return Me.expensetypeField
        End Get
        Set
            Me.expensetypeField = value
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
    
    Public Property offsetglaccountno() As String
        Get
            Return Me.offsetglaccountnoField
        End Get
        Set
            Me.offsetglaccountnoField = value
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
End Class

End Namespace
