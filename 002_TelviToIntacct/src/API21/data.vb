' Models the data element of a reply as one ordered list of mixed records, so a single result can
' carry many kinds of objects under one parent. When reading, XmlSerializer turns each recognised
' child element into an entry of Items. It builds the mapped class, or for elements mapped to
' String it keeps the element's text. It also stores that child's element name in ItemsElementName
' at the same index. When writing, the serializer walks both arrays together and uses each name
' entry to choose the element for the item at that index, so code that builds a data object by
' hand must fill both arrays and keep them matched by position.
Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace API21
''' <summary>
''' The class has no named schema type of its own but can be a document root. Whether it is the root
''' or a child named data, it lives in the namespace given here. IsNullable false means a null root
''' gets no xsi:nil marker. DebuggerStepThrough makes the debugger step over the plain accessors
''' below.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class data
    
    ''' <summary>
    ''' Holds the decoded children in the order they appeared in the XML. A freshly constructed
    ''' object has Nothing here, so readers should test for Nothing before looping over Items.
    ''' </summary>
    Private itemsField() As Object
    
    ''' <summary>
    ''' Parallel to itemsField: entry i names the XML element that produced, or will produce,
    ''' itemsField(i). Keep both arrays the same length, because the serializer finds each item's
    ''' element name by its index.
    ''' </summary>
    Private itemsElementNameField() As ItemsChoiceType20
    
    ''' <summary>
    ''' Each attribute maps one element name to the .NET type created for it when reading. Several
    ''' names share GetType(String): accountgroup, application, taxdetail and vendorpref all come
    ''' back as a bare String, so the runtime type alone cannot tell them apart. XmlChoiceIdentifier
    ''' therefore makes the serializer take the element name from ItemsElementName. For example, the
    ''' same String paired with the application value is written as an application element, but
    ''' paired with accountgroup it becomes accountgroup. Names with their own class, such as
    ''' glentry or vendor, come back as that class. The name class is bracketed because it is a VB
    ''' keyword.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("accountgroup", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("accountgroupdetail", GetType(accountgroupdetail)),  _
     System.Xml.Serialization.XmlElementAttribute("achbankconfiguration", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("adjjournal", GetType(adjjournal)),  _
     System.Xml.Serialization.XmlElementAttribute("allocation", GetType(allocation)),  _
     System.Xml.Serialization.XmlElementAttribute("apaccountlabel", GetType(apaccountlabel)),  _
     System.Xml.Serialization.XmlElementAttribute("apadjustment", GetType(apadjustment)),  _
     System.Xml.Serialization.XmlElementAttribute("apadjustmentbatch", GetType(apadjustmentbatch)),  _
     System.Xml.Serialization.XmlElementAttribute("appayment", GetType(appayment)),  _
     System.Xml.Serialization.XmlElementAttribute("appaymentrequest", GetType(appaymentrequest)),  _
     System.Xml.Serialization.XmlElementAttribute("application", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("apterm", GetType(apterm)),  _
     System.Xml.Serialization.XmlElementAttribute("araccountlabel", GetType(araccountlabel)),  _
     System.Xml.Serialization.XmlElementAttribute("aradjustment", GetType(aradjustment)),  _
     System.Xml.Serialization.XmlElementAttribute("aradjustmentbatch", GetType(aradjustmentbatch)),  _
     System.Xml.Serialization.XmlElementAttribute("araging", GetType(araging)),  _
     System.Xml.Serialization.XmlElementAttribute("arpayment", GetType(arpayment)),  _
     System.Xml.Serialization.XmlElementAttribute("arpaymentbatch", GetType(arpaymentbatch)),  _
     System.Xml.Serialization.XmlElementAttribute("arterm", GetType(arterm)),  _
     System.Xml.Serialization.XmlElementAttribute("artransactiondef", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("bankaccount", GetType(bankaccount)),  _
     System.Xml.Serialization.XmlElementAttribute("bill", GetType(bill)),  _
     System.Xml.Serialization.XmlElementAttribute("billbatch", GetType(billbatch)),  _
     System.Xml.Serialization.XmlElementAttribute("billingschedule", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("billingtemplate", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("cctransaction", GetType(cctransaction)),  _
     System.Xml.Serialization.XmlElementAttribute("class", GetType([class])),  _
     System.Xml.Serialization.XmlElementAttribute("client", GetType(client)),  _
     System.Xml.Serialization.XmlElementAttribute("closedbooksdate", GetType(closedbooksdate)),  _
     System.Xml.Serialization.XmlElementAttribute("company_info", GetType(company_info)),  _
     System.Xml.Serialization.XmlElementAttribute("companypref", GetType(companypref)),  _
     System.Xml.Serialization.XmlElementAttribute("contact", GetType(contact)),  _
     System.Xml.Serialization.XmlElementAttribute("contacttaxgroup", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("csnhistory", GetType(csnhistory)),  _
     System.Xml.Serialization.XmlElementAttribute("custglgroup", GetType(custglgroup)),  _
     System.Xml.Serialization.XmlElementAttribute("customer", GetType(customer)),  _
     System.Xml.Serialization.XmlElementAttribute("customerachinfo", GetType(customerachinfo)),  _
     System.Xml.Serialization.XmlElementAttribute("customerbankaccount", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("customerchargecard", GetType(customerchargecard)),  _
     System.Xml.Serialization.XmlElementAttribute("customerppackage", GetType(customerppackage)),  _
     System.Xml.Serialization.XmlElementAttribute("customervisibility", GetType(customervisibility)),  _
     System.Xml.Serialization.XmlElementAttribute("department", GetType(department)),  _
     System.Xml.Serialization.XmlElementAttribute("earningtype", GetType(earningtype)),  _
     System.Xml.Serialization.XmlElementAttribute("employee", GetType(employee)),  _
     System.Xml.Serialization.XmlElementAttribute("employeepref", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("employeerate", GetType(employeerate)),  _
     System.Xml.Serialization.XmlElementAttribute("expenseadjustmentreport", GetType(expenseadjustmentreport)),  _
     System.Xml.Serialization.XmlElementAttribute("expensereport", GetType(expensereport)),  _
     System.Xml.Serialization.XmlElementAttribute("expensereportbatch", GetType(expensereportbatch)),  _
     System.Xml.Serialization.XmlElementAttribute("expensetypes", GetType(expensetypes)),  _
     System.Xml.Serialization.XmlElementAttribute("glaccount", GetType(glaccount)),  _
     System.Xml.Serialization.XmlElementAttribute("glbudget", GetType(glbudget)),  _
     System.Xml.Serialization.XmlElementAttribute("glbudgetitem", GetType(glbudgetitem)),  _
     System.Xml.Serialization.XmlElementAttribute("glentry", GetType(glentry)),  _
     System.Xml.Serialization.XmlElementAttribute("gltransaction", GetType(gltransaction)),  _
     System.Xml.Serialization.XmlElementAttribute("icitem", GetType(icitem)),  _
     System.Xml.Serialization.XmlElementAttribute("icitemtotals", GetType(icitemtotals)),  _
     System.Xml.Serialization.XmlElementAttribute("ictotal", GetType(ictotal)),  _
     System.Xml.Serialization.XmlElementAttribute("ictransaction", GetType(ictransaction)),  _
     System.Xml.Serialization.XmlElementAttribute("ictransactiondef", GetType(ictransactiondef)),  _
     System.Xml.Serialization.XmlElementAttribute("invoice", GetType(invoice)),  _
     System.Xml.Serialization.XmlElementAttribute("invoicebatch", GetType(invoicebatch)),  _
     System.Xml.Serialization.XmlElementAttribute("itemglgroup", GetType(itemglgroup)),  _
     System.Xml.Serialization.XmlElementAttribute("itemtaxgroup", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("itemtotal", GetType(itemtotal)),  _
     System.Xml.Serialization.XmlElementAttribute("journal", GetType(journal)),  _
     System.Xml.Serialization.XmlElementAttribute("location", GetType(location)),  _
     System.Xml.Serialization.XmlElementAttribute("locationentity", GetType(locationentity)),  _
     System.Xml.Serialization.XmlElementAttribute("locationgroup", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("popricelist", GetType(popricelist)),  _
     System.Xml.Serialization.XmlElementAttribute("potransaction", GetType(potransaction)),  _
     System.Xml.Serialization.XmlElementAttribute("potransactiondef", GetType(potransactiondef)),  _
     System.Xml.Serialization.XmlElementAttribute("pricelistitem", GetType(pricelistitem)),  _
     System.Xml.Serialization.XmlElementAttribute("productline", GetType(productline)),  _
     System.Xml.Serialization.XmlElementAttribute("project", GetType(project)),  _
     System.Xml.Serialization.XmlElementAttribute("projectstatus", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("projecttype", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("recursotransaction", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("renewalmacro", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("reportingperiod", GetType(reportingperiod)),  _
     System.Xml.Serialization.XmlElementAttribute("revrecchangelog", GetType(revrecchangelog)),  _
     System.Xml.Serialization.XmlElementAttribute("revrecschedule", GetType(revrecschedule)),  _
     System.Xml.Serialization.XmlElementAttribute("revrecscheduleentry", GetType(revrecscheduleentry)),  _
     System.Xml.Serialization.XmlElementAttribute("revrectemplate", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("sessioninfo", GetType(sessioninfo)),  _
     System.Xml.Serialization.XmlElementAttribute("smarteventlog", GetType(smarteventlog)),  _
     System.Xml.Serialization.XmlElementAttribute("sopricelist", GetType(sopricelist)),  _
     System.Xml.Serialization.XmlElementAttribute("sotransaction", GetType(sotransaction)),  _
     System.Xml.Serialization.XmlElementAttribute("sotransactiondef", GetType(sotransactiondef)),  _
     System.Xml.Serialization.XmlElementAttribute("statglaccount", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("statjournal", GetType(statjournal)),  _
     System.Xml.Serialization.XmlElementAttribute("stkittransaction", GetType(stkittransaction)),  _
     System.Xml.Serialization.XmlElementAttribute("subscription", GetType(subscription)),  _
     System.Xml.Serialization.XmlElementAttribute("supdoc", GetType(supdoc)),  _
     System.Xml.Serialization.XmlElementAttribute("supdocfolder", GetType(supdocfolder)),  _
     System.Xml.Serialization.XmlElementAttribute("task", GetType(task)),  _
     System.Xml.Serialization.XmlElementAttribute("taxdetail", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("taxschedule", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("taxscheduledetail", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("taxschedulemap", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("territory", GetType(territory)),  _
     System.Xml.Serialization.XmlElementAttribute("timesheet", GetType(timesheet)),  _
     System.Xml.Serialization.XmlElementAttribute("timetype", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("trialbalance", GetType(trialbalance)),  _
     System.Xml.Serialization.XmlElementAttribute("trxcurrencies", GetType(trxcurrencies)),  _
     System.Xml.Serialization.XmlElementAttribute("uom", GetType(uom)),  _
     System.Xml.Serialization.XmlElementAttribute("vendglgroup", GetType(vendglgroup)),  _
     System.Xml.Serialization.XmlElementAttribute("vendor", GetType(vendor)),  _
     System.Xml.Serialization.XmlElementAttribute("vendorentityaccount", GetType(vendorentityaccount)),  _
     System.Xml.Serialization.XmlElementAttribute("vendorpref", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("vendorvisibility", GetType(vendorvisibility)),  _
     System.Xml.Serialization.XmlElementAttribute("vsoeallocation", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("vsoeitempricelist", GetType(vsoeitempricelist)),  _
     System.Xml.Serialization.XmlElementAttribute("vsoepricelist", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("warehouse", GetType(warehouse)),  _
     System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemsElementName")>  _
    Public Property Items() As Object()
        Get
            ' Returns the array held by the object itself. Changing an element through the
            ' returned reference changes this object's contents too.
            Return Me.itemsField
        End Get
        Set
            ' Stores the caller's array as given. Nothing here touches ItemsElementName, so after
            ' replacing Items the caller must also assign a name array of the same length.
            ' Otherwise serialization pairs the new items with old names, or fails when a name is
            ' missing.
            Me.itemsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Name array that drives element naming for Items. XmlIgnore keeps it from being read or
    ''' written as an element of its own, so it lives only in memory. The serializer fills it while
    ''' reading Items.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("ItemsElementName"),  _
     System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ItemsElementName() As ItemsChoiceType20()
        Get
            ' Returns the live name array. It stays in step with Items only as long as every
            ' caller that changes one also changes the other.
            Return Me.itemsElementNameField
        End Get
        Set
            ' The setter does not compare this array's length or order with Items. Keeping the two
            ' consistent is left to whoever assigns it.
            Me.itemsElementNameField = value
        End Set
    End Property
End Class
End Namespace
