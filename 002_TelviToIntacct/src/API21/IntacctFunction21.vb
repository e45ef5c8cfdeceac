' Maps one block of XML elements from the API schema's target namespace onto plain .NET classes,
' so that XmlSerializer can write requests and read responses without hand-written parsing. The
' [function] class wraps a single operation: the object stored in its Item property decides which
' child element name is written, and controlid goes out as an attribute next to it.
' accountgroupdetail builds a tree whose leaves are glaccount objects, and each glaccount may
' carry an array of customfield entries. accountbalance and apaccountlabel are flat records. No
' class validates, converts or shares state, so every rule the output follows comes from the
' serialization attributes.
Option Strict Off

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace API21
    
    ''' <summary>
    ''' Wraps one API operation. AnonymousType:=true tells XmlSerializer that the schema gives this
    ''' element no named type. XmlRoot lets the class be written as a top-level element named
    ''' function, in the same namespace as its children. The brackets are needed only because
    ''' Function is a Visual Basic keyword. IsNullable:=false means a Nothing root is not written as
    ''' an xsi:nil element. Serializable allows runtime serialization, and DebuggerStepThrough makes
    ''' the debugger step over the simple accessors below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class [function]
        
        ''' <summary>
        ''' Holds the single operation payload. It is typed Object because the schema allows exactly
        ''' one of many alternative child elements, and only the runtime type of the stored object
        ''' tells the serializer which one it is.
        ''' </summary>
        Private itemField As Object
        
        ''' <summary>
        ''' Value carried on the function element itself. The class never reads or generates it;
        ''' whatever the caller assigns is written unchanged.
        ''' </summary>
        Private controlidField As String
        
        ''' <summary>
        ''' Each XmlElement attribute pairs an element name with the class that represents it. When
        ''' writing, XmlSerializer looks up the runtime type of Item and emits the matching name, so
        ''' setting Item to a new create_customer produces a create_customer child. When reading,
        ''' the child's name selects the class to create. An object whose type is not listed makes
        ''' serialization throw InvalidOperationException, and a Nothing Item writes no child at
        ''' all. Supporting another operation therefore needs both its class and a new line in this
        ''' list. The [get] entry is bracketed only because Get is a keyword.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("apply_arpayment", GetType(apply_arpayment)),  _
         System.Xml.Serialization.XmlElementAttribute("convert_glbudget_fp_amounts_to_eop", GetType(convert_glbudget_fp_amounts_to_eop)),  _
         System.Xml.Serialization.XmlElementAttribute("create_achbankconfiguration", GetType(create_achbankconfiguration)),  _
         System.Xml.Serialization.XmlElementAttribute("create_allocation", GetType(create_allocation)),  _
         System.Xml.Serialization.XmlElementAttribute("create_apaccountlabel", GetType(create_apaccountlabel)),  _
         System.Xml.Serialization.XmlElementAttribute("create_apadjustment", GetType(create_apadjustment)),  _
         System.Xml.Serialization.XmlElementAttribute("create_apadjustmentbatch", GetType(create_apadjustmentbatch)),  _
         System.Xml.Serialization.XmlElementAttribute("create_appayment", GetType(create_appayment)),  _
         System.Xml.Serialization.XmlElementAttribute("create_apterm", GetType(create_apterm)),  _
         System.Xml.Serialization.XmlElementAttribute("create_araccountlabel", GetType(create_araccountlabel)),  _
         System.Xml.Serialization.XmlElementAttribute("create_aradjustment", GetType(create_aradjustment)),  _
         System.Xml.Serialization.XmlElementAttribute("create_aradjustmentbatch", GetType(create_aradjustmentbatch)),  _
         System.Xml.Serialization.XmlElementAttribute("create_arpayment", GetType(create_arpayment)),  _
         System.Xml.Serialization.XmlElementAttribute("create_arpaymentbatch", GetType(create_arpaymentbatch)),  _
         System.Xml.Serialization.XmlElementAttribute("create_arterm", GetType(create_arterm)),  _
         System.Xml.Serialization.XmlElementAttribute("create_bill", GetType(create_bill)),  _
         System.Xml.Serialization.XmlElementAttribute("create_billbatch", GetType(create_billbatch)),  _
         System.Xml.Serialization.XmlElementAttribute("create_checkingaccount", GetType(create_checkingaccount)),  _
         System.Xml.Serialization.XmlElementAttribute("create_class", GetType(create_class)),  _
         System.Xml.Serialization.XmlElementAttribute("create_consolidation", GetType(create_consolidation)),  _
         System.Xml.Serialization.XmlElementAttribute("create_contact", GetType(create_contact)),  _
         System.Xml.Serialization.XmlElementAttribute("create_contacttaxgroup", GetType(create_contacttaxgroup)),  _
         System.Xml.Serialization.XmlElementAttribute("create_customer", GetType(create_customer)),  _
         System.Xml.Serialization.XmlElementAttribute("create_customerachinfo", GetType(create_customerachinfo)),  _
         System.Xml.Serialization.XmlElementAttribute("create_customerbankaccount", GetType(create_customerbankaccount)),  _
         System.Xml.Serialization.XmlElementAttribute("create_customerchargecard", GetType(create_customerchargecard)),  _
         System.Xml.Serialization.XmlElementAttribute("create_department", GetType(create_department)),  _
         System.Xml.Serialization.XmlElementAttribute("create_earningtype", GetType(create_earningtype)),  _
         System.Xml.Serialization.XmlElementAttribute("create_employee", GetType(create_employee)),  _
         System.Xml.Serialization.XmlElementAttribute("create_employeerate", GetType(create_employeerate)),  _
         System.Xml.Serialization.XmlElementAttribute("create_expenseadjustmentreport", GetType(create_expenseadjustmentreport)),  _
         System.Xml.Serialization.XmlElementAttribute("create_expensereport", GetType(create_expensereport)),  _
         System.Xml.Serialization.XmlElementAttribute("create_expensereportbatch", GetType(create_expensereportbatch)),  _
         System.Xml.Serialization.XmlElementAttribute("create_expensetype", GetType(create_expensetype)),  _
         System.Xml.Serialization.XmlElementAttribute("create_glaccount", GetType(create_glaccount)),  _
         System.Xml.Serialization.XmlElementAttribute("create_gltransaction", GetType(create_gltransaction)),  _
         System.Xml.Serialization.XmlElementAttribute("create_ictransaction", GetType(create_ictransaction)),  _
         System.Xml.Serialization.XmlElementAttribute("create_invoice", GetType(create_invoice)),  _
         System.Xml.Serialization.XmlElementAttribute("create_invoicebatch", GetType(create_invoicebatch)),  _
         System.Xml.Serialization.XmlElementAttribute("create_invpricelistentry", GetType(create_invpricelistentry)),  _
         System.Xml.Serialization.XmlElementAttribute("create_item", GetType(create_item)),  _
         System.Xml.Serialization.XmlElementAttribute("create_itemtaxgroup", GetType(create_itemtaxgroup)),  _
         System.Xml.Serialization.XmlElementAttribute("create_journal", GetType(create_journal)),  _
         System.Xml.Serialization.XmlElementAttribute("create_location", GetType(create_location)),  _
         System.Xml.Serialization.XmlElementAttribute("create_locationgroup", GetType(create_locationgroup)),  _
         System.Xml.Serialization.XmlElementAttribute("create_paymentrequest", GetType(create_paymentrequest)),  _
         System.Xml.Serialization.XmlElementAttribute("create_popricelist", GetType(create_popricelist)),  _
         System.Xml.Serialization.XmlElementAttribute("create_potransaction", GetType(create_potransaction)),  _
         System.Xml.Serialization.XmlElementAttribute("create_project", GetType(create_project)),  _
         System.Xml.Serialization.XmlElementAttribute("create_recurringbill", GetType(create_recurringbill)),  _
         System.Xml.Serialization.XmlElementAttribute("create_recurringgltransaction", GetType(create_recurringgltransaction)),  _
         System.Xml.Serialization.XmlElementAttribute("create_recurringinvoice", GetType(create_recurringinvoice)),  _
         System.Xml.Serialization.XmlElementAttribute("create_recurringstatgltrans", GetType(create_recurringstatgltrans)),  _
         System.Xml.Serialization.XmlElementAttribute("create_recursotransaction", GetType(create_recursotransaction)),  _
         System.Xml.Serialization.XmlElementAttribute("create_revrecscheduleentry", GetType(create_revrecscheduleentry)),  _
         System.Xml.Serialization.XmlElementAttribute("create_savingsaccount", GetType(create_savingsaccount)),  _
         System.Xml.Serialization.XmlElementAttribute("create_sopricelist", GetType(create_sopricelist)),  _
         System.Xml.Serialization.XmlElementAttribute("create_sotransaction", GetType(create_sotransaction)),  _
         System.Xml.Serialization.XmlElementAttribute("create_statglaccount", GetType(create_statglaccount)),  _
         System.Xml.Serialization.XmlElementAttribute("create_statgltransaction", GetType(create_statgltransaction)),  _
         System.Xml.Serialization.XmlElementAttribute("create_statjournal", GetType(create_statjournal)),  _
         System.Xml.Serialization.XmlElementAttribute("create_stkittransaction", GetType(create_stkittransaction)),  _
         System.Xml.Serialization.XmlElementAttribute("create_supdoc", GetType(create_supdoc)),  _
         System.Xml.Serialization.XmlElementAttribute("create_supdocfolder", GetType(create_supdocfolder)),  _
         System.Xml.Serialization.XmlElementAttribute("create_task", GetType(create_task)),  _
         System.Xml.Serialization.XmlElementAttribute("create_taxdetail", GetType(create_taxdetail)),  _
         System.Xml.Serialization.XmlElementAttribute("create_taxschedule", GetType(create_taxschedule)),  _
         System.Xml.Serialization.XmlElementAttribute("create_taxscheduledetail", GetType(create_taxscheduledetail)),  _
         System.Xml.Serialization.XmlElementAttribute("create_taxschedulemap", GetType(create_taxschedulemap)),  _
         System.Xml.Serialization.XmlElementAttribute("create_territory", GetType(create_territory)),  _
         System.Xml.Serialization.XmlElementAttribute("create_timesheet", GetType(create_timesheet)),  _
         System.Xml.Serialization.XmlElementAttribute("create_timetype", GetType(create_timetype)),  _
         System.Xml.Serialization.XmlElementAttribute("create_vendor", GetType(create_vendor)),  _
         System.Xml.Serialization.XmlElementAttribute("create_vendorentityaccountno", GetType(create_vendorentityaccountno)),  _
         System.Xml.Serialization.XmlElementAttribute("create_vsoeitempricelist", GetType(create_vsoeitempricelist)),  _
         System.Xml.Serialization.XmlElementAttribute("create_vsoepricelist", GetType(create_vsoepricelist)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_achbankconfiguration", GetType(delete_achbankconfiguration)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_allocation", GetType(delete_allocation)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_apaccountlabel", GetType(delete_apaccountlabel)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_apadjustment", GetType(delete_apadjustment)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_apterm", GetType(delete_apterm)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_araccountlabel", GetType(delete_araccountlabel)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_aradjustment", GetType(delete_aradjustment)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_arpayment", GetType(delete_arpayment)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_arterm", GetType(delete_arterm)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_bill", GetType(delete_bill)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_checkingaccount", GetType(delete_checkingaccount)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_class", GetType(delete_class)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_contact", GetType(delete_contact)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_contacttaxgroup", GetType(delete_contacttaxgroup)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_customer", GetType(delete_customer)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_customerachinfo", GetType(delete_customerachinfo)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_customerbankaccount", GetType(delete_customerbankaccount)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_customerchargecard", GetType(delete_customerchargecard)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_department", GetType(delete_department)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_earningtype", GetType(delete_earningtype)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_employee", GetType(delete_employee)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_employeerate", GetType(delete_employeerate)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_expenseadjustmentreport", GetType(delete_expenseadjustmentreport)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_expensereport", GetType(delete_expensereport)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_expensetype", GetType(delete_expensetype)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_glaccount", GetType(delete_glaccount)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_gltransaction", GetType(delete_gltransaction)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_ictransaction", GetType(delete_ictransaction)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_invoice", GetType(delete_invoice)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_invpricelistentry", GetType(delete_invpricelistentry)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_item", GetType(delete_item)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_itemtaxgroup", GetType(delete_itemtaxgroup)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_journal", GetType(delete_journal)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_location", GetType(delete_location)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_paymentrequest", GetType(delete_paymentrequest)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_popricelist", GetType(delete_popricelist)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_potransaction", GetType(delete_potransaction)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_project", GetType(delete_project)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_recurringbill", GetType(delete_recurringbill)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_recurringgltransaction", GetType(delete_recurringgltransaction)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_recurringinvoice", GetType(delete_recurringinvoice)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_recurringstatgltrans", GetType(delete_recurringstatgltrans)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_recursotransaction", GetType(delete_recursotransaction)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_savingsaccount", GetType(delete_savingsaccount)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_sopricelist", GetType(delete_sopricelist)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_sotransaction", GetType(delete_sotransaction)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_statglaccount", GetType(delete_statglaccount)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_statjournal", GetType(delete_statjournal)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_supdoc", GetType(delete_supdoc)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_supdocfolder", GetType(delete_supdocfolder)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_task", GetType(delete_task)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_taxdetail", GetType(delete_taxdetail)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_taxschedule", GetType(delete_taxschedule)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_taxscheduledetail", GetType(delete_taxscheduledetail)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_taxschedulemap", GetType(delete_taxschedulemap)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_territory", GetType(delete_territory)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_timesheet", GetType(delete_timesheet)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_timetype", GetType(delete_timetype)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_vendor", GetType(delete_vendor)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_vsoeitempricelist", GetType(delete_vsoeitempricelist)),  _
         System.Xml.Serialization.XmlElementAttribute("delete_vsoepricelist", GetType(delete_vsoepricelist)),  _
         System.Xml.Serialization.XmlElementAttribute("describe", GetType(describe)),  _
         System.Xml.Serialization.XmlElementAttribute("describeall", GetType(describeall)),  _
         System.Xml.Serialization.XmlElementAttribute("get", GetType([get])),  _
         System.Xml.Serialization.XmlElementAttribute("getAPISession", GetType(getAPISession)),  _
         System.Xml.Serialization.XmlElementAttribute("get_accountbalances", GetType(get_accountbalances)),  _
         System.Xml.Serialization.XmlElementAttribute("get_accountgroupdetails", GetType(get_accountgroupdetails)),  _
         System.Xml.Serialization.XmlElementAttribute("get_apadjustment", GetType(get_apadjustment)),  _
         System.Xml.Serialization.XmlElementAttribute("get_applications", GetType(get_applications)),  _
         System.Xml.Serialization.XmlElementAttribute("get_aradjustment", GetType(get_aradjustment)),  _
         System.Xml.Serialization.XmlElementAttribute("get_araging", GetType(get_araging)),  _
         System.Xml.Serialization.XmlElementAttribute("get_bill", GetType(get_bill)),  _
         System.Xml.Serialization.XmlElementAttribute("get_closedbooksdate", GetType(get_closedbooksdate)),  _
         System.Xml.Serialization.XmlElementAttribute("get_companyprefs", GetType(get_companyprefs)),  _
         System.Xml.Serialization.XmlElementAttribute("get_expenseadjustmentreport", GetType(get_expenseadjustmentreport)),  _
         System.Xml.Serialization.XmlElementAttribute("get_expensereport", GetType(get_expensereport)),  _
         System.Xml.Serialization.XmlElementAttribute("get_icitemtotals", GetType(get_icitemtotals)),  _
         System.Xml.Serialization.XmlElementAttribute("get_invoice", GetType(get_invoice)),  _
         System.Xml.Serialization.XmlElementAttribute("get_list", GetType(get_list)),  _
         System.Xml.Serialization.XmlElementAttribute("get_myclients", GetType(get_myclients)),  _
         System.Xml.Serialization.XmlElementAttribute("get_salestotals", GetType(get_salestotals)),  _
         System.Xml.Serialization.XmlElementAttribute("get_trialbalance", GetType(get_trialbalance)),  _
         System.Xml.Serialization.XmlElementAttribute("hold_revrecschedule", GetType(hold_revrecschedule)),  _
         System.Xml.Serialization.XmlElementAttribute("init_session", GetType(init_session)),  _
         System.Xml.Serialization.XmlElementAttribute("post_revrecscheduleentry", GetType(post_revrecscheduleentry)),  _
         System.Xml.Serialization.XmlElementAttribute("reallocate_revrecschedule", GetType(reallocate_revrecschedule)),  _
         System.Xml.Serialization.XmlElementAttribute("reclassify_bill", GetType(reclassify_bill)),  _
         System.Xml.Serialization.XmlElementAttribute("reclassify_invoice", GetType(reclassify_invoice)),  _
         System.Xml.Serialization.XmlElementAttribute("reconcile_bank", GetType(reconcile_bank)),  _
         System.Xml.Serialization.XmlElementAttribute("record_cctransaction", GetType(record_cctransaction)),  _
         System.Xml.Serialization.XmlElementAttribute("record_deposit", GetType(record_deposit)),  _
         System.Xml.Serialization.XmlElementAttribute("record_otherreceipt", GetType(record_otherreceipt)),  _
         System.Xml.Serialization.XmlElementAttribute("record_wuadjjournalentries", GetType(record_wuadjjournalentries)),  _
         System.Xml.Serialization.XmlElementAttribute("record_wucctransactions", GetType(record_wucctransactions)),  _
         System.Xml.Serialization.XmlElementAttribute("record_wudisbursements", GetType(record_wudisbursements)),  _
         System.Xml.Serialization.XmlElementAttribute("record_wujournalentries", GetType(record_wujournalentries)),  _
         System.Xml.Serialization.XmlElementAttribute("record_wureceipts", GetType(record_wureceipts)),  _
         System.Xml.Serialization.XmlElementAttribute("resume_revrecschedule", GetType(resume_revrecschedule)),  _
         System.Xml.Serialization.XmlElementAttribute("reverse_appayment", GetType(reverse_appayment)),  _
         System.Xml.Serialization.XmlElementAttribute("reverse_bill", GetType(reverse_bill)),  _
         System.Xml.Serialization.XmlElementAttribute("reverse_cctransaction", GetType(reverse_cctransaction)),  _
         System.Xml.Serialization.XmlElementAttribute("reverse_expensereport", GetType(reverse_expensereport)),  _
         System.Xml.Serialization.XmlElementAttribute("reverse_invoice", GetType(reverse_invoice)),  _
         System.Xml.Serialization.XmlElementAttribute("set_companyprefs", GetType(set_companyprefs)),  _
         System.Xml.Serialization.XmlElementAttribute("terminate_revrecschedule", GetType(terminate_revrecschedule)),  _
         System.Xml.Serialization.XmlElementAttribute("unpost_revrecscheduleentry", GetType(unpost_revrecscheduleentry)),  _
         System.Xml.Serialization.XmlElementAttribute("update_achbankconfiguration", GetType(update_achbankconfiguration)),  _
         System.Xml.Serialization.XmlElementAttribute("update_allocation", GetType(update_allocation)),  _
         System.Xml.Serialization.XmlElementAttribute("update_apaccountlabel", GetType(update_apaccountlabel)),  _
         System.Xml.Serialization.XmlElementAttribute("update_apadjustment", GetType(update_apadjustment)),  _
         System.Xml.Serialization.XmlElementAttribute("update_apterm", GetType(update_apterm)),  _
         System.Xml.Serialization.XmlElementAttribute("update_araccountlabel", GetType(update_araccountlabel)),  _
         System.Xml.Serialization.XmlElementAttribute("update_aradjustment", GetType(update_aradjustment)),  _
         System.Xml.Serialization.XmlElementAttribute("update_arterm", GetType(update_arterm)),  _
         System.Xml.Serialization.XmlElementAttribute("update_bill", GetType(update_bill)),  _
         System.Xml.Serialization.XmlElementAttribute("update_cctransaction", GetType(update_cctransaction)),  _
         System.Xml.Serialization.XmlElementAttribute("update_checkingaccount", GetType(update_checkingaccount)),  _
         System.Xml.Serialization.XmlElementAttribute("update_class", GetType(update_class)),  _
         System.Xml.Serialization.XmlElementAttribute("update_contact", GetType(update_contact)),  _
         System.Xml.Serialization.XmlElementAttribute("update_customer", GetType(update_customer)),  _
         System.Xml.Serialization.XmlElementAttribute("update_customerachinfo", GetType(update_customerachinfo)),  _
         System.Xml.Serialization.XmlElementAttribute("update_customerbankaccount", GetType(update_customerbankaccount)),  _
         System.Xml.Serialization.XmlElementAttribute("update_customerchargecard", GetType(update_customerchargecard)),  _
         System.Xml.Serialization.XmlElementAttribute("update_customervisibility", GetType(update_customervisibility)),  _
         System.Xml.Serialization.XmlElementAttribute("update_department", GetType(update_department)),  _
         System.Xml.Serialization.XmlElementAttribute("update_earningtype", GetType(update_earningtype)),  _
         System.Xml.Serialization.XmlElementAttribute("update_employee", GetType(update_employee)),  _
         System.Xml.Serialization.XmlElementAttribute("update_employeerate", GetType(update_employeerate)),  _
         System.Xml.Serialization.XmlElementAttribute("update_expenseadjustmentreport", GetType(update_expenseadjustmentreport)),  _
         System.Xml.Serialization.XmlElementAttribute("update_expensereport", GetType(update_expensereport)),  _
         System.Xml.Serialization.XmlElementAttribute("update_expensetype", GetType(update_expensetype)),  _
         System.Xml.Serialization.XmlElementAttribute("update_glaccount", GetType(update_glaccount)),  _
         System.Xml.Serialization.XmlElementAttribute("update_ictransaction", GetType(update_ictransaction)),  _
         System.Xml.Serialization.XmlElementAttribute("update_invoice", GetType(update_invoice)),  _
         System.Xml.Serialization.XmlElementAttribute("update_invpricelistentry", GetType(update_invpricelistentry)),  _
         System.Xml.Serialization.XmlElementAttribute("update_item", GetType(update_item)),  _
         System.Xml.Serialization.XmlElementAttribute("update_journal", GetType(update_journal)),  _
         System.Xml.Serialization.XmlElementAttribute("update_location", GetType(update_location)),  _
         System.Xml.Serialization.XmlElementAttribute("update_popricelist", GetType(update_popricelist)),  _
         System.Xml.Serialization.XmlElementAttribute("update_potransaction", GetType(update_potransaction)),  _
         System.Xml.Serialization.XmlElementAttribute("update_project", GetType(update_project)),  _
         System.Xml.Serialization.XmlElementAttribute("update_revrecschedule", GetType(update_revrecschedule)),  _
         System.Xml.Serialization.XmlElementAttribute("update_savingsaccount", GetType(update_savingsaccount)),  _
         System.Xml.Serialization.XmlElementAttribute("update_sopricelist", GetType(update_sopricelist)),  _
         System.Xml.Serialization.XmlElementAttribute("update_sotransaction", GetType(update_sotransaction)),  _
         System.Xml.Serialization.XmlElementAttribute("update_statglaccount", GetType(update_statglaccount)),  _
         System.Xml.Serialization.XmlElementAttribute("update_supdoc", GetType(update_supdoc)),  _
         System.Xml.Serialization.XmlElementAttribute("update_supdocfolder", GetType(update_supdocfolder)),  _
         System.Xml.Serialization.XmlElementAttribute("update_task", GetType(update_task)),  _
         System.Xml.Serialization.XmlElementAttribute("update_taxdetail", GetType(update_taxdetail)),  _
         System.Xml.Serialization.XmlElementAttribute("update_taxschedule", GetType(update_taxschedule)),  _
         System.Xml.Serialization.XmlElementAttribute("update_territory", GetType(update_territory)),  _
         System.Xml.Serialization.XmlElementAttribute("update_timesheet", GetType(update_timesheet)),  _
         System.Xml.Serialization.XmlElementAttribute("update_timetype", GetType(update_timetype)),  _
         System.Xml.Serialization.XmlElementAttribute("update_vendor", GetType(update_vendor)),  _
         System.Xml.Serialization.XmlElementAttribute("update_vendorvisibility", GetType(update_vendorvisibility)),  _
         System.Xml.Serialization.XmlElementAttribute("update_vsoeitempricelist", GetType(update_vsoeitempricelist)),  _
         System.Xml.Serialization.XmlElementAttribute("update_vsoepricelist", GetType(update_vsoepricelist))>  _
        Public Property Item() As Object
            Get
                ' Returns the payload as Object, so callers must cast it, for example with
                ' TryCast, to the operation class they expect. Because Option Strict is off, its
                ' members can also be called late-bound without a cast; in that case a missing
                ' member fails only at run time.
                Return Me.itemField
            End Get
            Set
                ' The setter accepts any object. A type outside the attribute list is rejected
                ' only later, when the serializer runs, not at assignment.
                Me.itemField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlAttribute makes controlid an attribute of the function element rather than a child
        ''' element. When the value is Nothing, the attribute is left out of the output. When
        ''' reading, a missing attribute leaves the property Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property controlid() As String
            Get
                ' Returns whatever was last assigned or deserialized; no default value is
                ' supplied.
                Return Me.controlidField
            End Get
            Set
                Me.controlidField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Flat record of balance figures identified by glaccountno, with the same serializer
    ''' attributes as the function class. Every amount is a String, so text such as 1250.00 is kept
    ''' exactly as it appeared, with no rounding or culture conversion. Callers must parse the
    ''' figures themselves. An absent element leaves its property Nothing rather than zero.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class accountbalance
        
        ''' <summary>
        ''' Account number kept as text, so leading zeros survive a read-and-write round trip, which
        ''' a numeric type would lose.
        ''' </summary>
        Private glaccountnoField As String
        
        ''' <summary>
        ''' XmlSerializer writes these elements in the order the properties are declared, so moving
        ''' a property changes the element order in the output.
        ''' </summary>
        Private startbalanceField As String
        
        Private debitsField As String
        
        Private creditsField As String
        
        ''' <summary>
        ''' The adjusted figures are stored apart from the ordinary debits and credits. The class
        ''' never adds them together and never checks that the start balance plus all movements
        ''' equals endbalance.
        ''' </summary>
        Private adjdebitsField As String
        
        Private adjcreditsField As String
        
        Private endbalanceField As String
        
        ''' <summary>
        ''' A property with no serialization attribute becomes a child element named exactly like
        ''' the property, in the class's namespace. Renaming a property therefore renames the
        ''' element that is read and written.
        ''' </summary>
        Public Property glaccountno() As String
            Get
                Return Me.glaccountnoField
            End Get
            Set
                ' Stores the value as given, with no trimming or normalising.
                Me.glaccountnoField = value
            End Set
        End Property
        
        Public Property startbalance() As String
            Get
                Return Me.startbalanceField
            End Get
            Set
                Me.startbalanceField = value
            End Set
        End Property
        
        Public Property debits() As String
            Get
                Return Me.debitsField
            End Get
            Set
                Me.debitsField = value
            End Set
        End Property
        
        Public Property credits() As String
            Get
                Return Me.creditsField
            End Get
            Set
                Me.creditsField = value
            End Set
        End Property
        
        Public Property adjdebits() As String
            Get
                Return Me.adjdebitsField
            End Get
            Set
                Me.adjdebitsField = value
            End Set
        End Property
        
        Public Property adjcredits() As String
            Get
                Return Me.adjcreditsField
            End Get
            Set
                Me.adjcreditsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' endbalance is set independently of the other figures. If it is meant to stay consistent
        ''' after a caller edits debits or credits, the caller must update it as well.
        ''' </summary>
        Public Property endbalance() As String
            Get
                Return Me.endbalanceField
            End Get
            Set
                Me.endbalanceField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One node of an account-group hierarchy: a name plus an ordered mix of nested groups and
    ''' individual GL accounts. A whole tree can therefore be read in one deserialization, and its
    ''' depth is bounded only by the incoming XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class accountgroupdetail
        
        ''' <summary>
        ''' Name of this group. Nothing ties it to the names of nested groups, and duplicate names
        ''' are kept as given.
        ''' </summary>
        Private accountgroupnameField As String
        
        ''' <summary>
        ''' Children in document order, mixed by type. Callers must test each entry with TypeOf to
        ''' tell a subgroup from an account.
        ''' </summary>
        Private itemsField() As Object
        
        Public Property accountgroupname() As String
            Get
                Return Me.accountgroupnameField
            End Get
            Set
                Me.accountgroupnameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' These two XmlElement attributes let child accountgroupdetail and glaccount elements
        ''' appear interleaved directly under the group, with no wrapper element. For example, an
        ''' account element, then a group element, then another account element give a three-entry
        ''' array holding glaccount, accountgroupdetail and glaccount in that order. When writing, a
        ''' Nothing array produces no children. An entry of any other type raises
        ''' InvalidOperationException.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("accountgroupdetail", GetType(accountgroupdetail)),  _
         System.Xml.Serialization.XmlElementAttribute("glaccount", GetType(glaccount))>  _
        Public Property Items() As Object()
            Get
                ' Returns the stored array reference itself, so changing an entry through it
                ' changes the tree directly.
                Return Me.itemsField
            End Get
            Set
                ' Replacing the array swaps the whole child list. Nodes keep no parent reference,
                ' so nothing prevents the same node object from being placed under more than one
                ' group.
                Me.itemsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One general-ledger account, appearing either as a leaf in accountgroupdetail trees or,
    ''' through XmlRoot, as a top-level element. All scalar settings, including the require flags,
    ''' are plain strings, so their allowed values come from the schema rather than from this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class glaccount
        
        Private glaccountnoField As String
        
        Private titleField As String
        
        ''' <summary>
        ''' normalbalance, accounttype and closingtype are stored verbatim. No enumeration restricts
        ''' them, so an unexpected value from the server deserializes without error and is written
        ''' back unchanged.
        ''' </summary>
        Private normalbalanceField As String
        
        Private accounttypeField As String
        
        Private closingtypeField As String
        
        ''' <summary>
        ''' closingaccountno refers to another account only by number. There is no object link, so
        ''' resolving it means searching other glaccount instances for a matching glaccountno.
        ''' </summary>
        Private closingaccountnoField As String
        
        ''' <summary>
        ''' whenmodified is text, not a DateTime, so no time zone or format conversion happens on
        ''' reading or writing.
        ''' </summary>
        Private whenmodifiedField As String
        
        Private statusField As String
        
        ''' <summary>
        ''' Each require flag is an independent string rather than a Boolean. A missing element
        ''' therefore leaves the field Nothing, which stays distinct from any explicit value and is
        ''' omitted again when the object is written back.
        ''' </summary>
        Private requiredeptField As String
        
        Private requirelocField As String
        
        Private requireprojectField As String
        
        Private requirecustomerField As String
        
        Private requirevendorField As String
        
        Private requireitemField As String
        
        Private requireemployeeField As String
        
        Private requireclassField As String
        
        ''' <summary>
        ''' taxable and taxcode are stored separately. The class does not check that a code is
        ''' present when taxable is set.
        ''' </summary>
        Private taxableField As String
        
        Private taxcodeField As String
        
        Private mrccodeField As String
        
        ''' <summary>
        ''' Custom field entries for this account, or Nothing when none were supplied.
        ''' </summary>
        Private customfieldsField() As customfield
        
        Public Property glaccountno() As String
            Get
                Return Me.glaccountnoField
            End Get
            Set
                Me.glaccountnoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Display title, held separately and never derived from the account number.
        ''' </summary>
        Public Property title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property
        
        Public Property normalbalance() As String
            Get
                Return Me.normalbalanceField
            End Get
            Set
                Me.normalbalanceField = value
            End Set
        End Property
        
        Public Property accounttype() As String
            Get
                Return Me.accounttypeField
            End Get
            Set
                Me.accounttypeField = value
            End Set
        End Property
        
        Public Property closingtype() As String
            Get
                Return Me.closingtypeField
            End Get
            Set
                Me.closingtypeField = value
            End Set
        End Property
        
        Public Property closingaccountno() As String
            Get
                Return Me.closingaccountnoField
            End Get
            Set
                Me.closingaccountnoField = value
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
        
        Public Property requiredept() As String
            Get
                Return Me.requiredeptField
            End Get
            Set
                Me.requiredeptField = value
            End Set
        End Property
        
        Public Property requireloc() As String
            Get
                Return Me.requirelocField
            End Get
            Set
                Me.requirelocField = value
            End Set
        End Property
        
        Public Property requireproject() As String
            Get
                Return Me.requireprojectField
            End Get
            Set
                Me.requireprojectField = value
            End Set
        End Property
        
        Public Property requirecustomer() As String
            Get
                Return Me.requirecustomerField
            End Get
            Set
                Me.requirecustomerField = value
            End Set
        End Property
        
        Public Property requirevendor() As String
            Get
                Return Me.requirevendorField
            End Get
            Set
                Me.requirevendorField = value
            End Set
        End Property
        
        Public Property requireitem() As String
            Get
                Return Me.requireitemField
            End Get
            Set
                Me.requireitemField = value
            End Set
        End Property
        
        Public Property requireemployee() As String
            Get
                Return Me.requireemployeeField
            End Get
            Set
                Me.requireemployeeField = value
            End Set
        End Property
        
        Public Property requireclass() As String
            Get
                Return Me.requireclassField
            End Get
            Set
                Me.requireclassField = value
            End Set
        End Property
        
        Public Property taxable() As String
            Get
                Return Me.taxableField
            End Get
            Set
                Me.taxableField = value
            End Set
        End Property
        
        Public Property taxcode() As String
            Get
                Return Me.taxcodeField
            End Get
            Set
                Me.taxcodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored and written exactly as received, like the other scalar properties.
        ''' </summary>
        Public Property mrccode() As String
            Get
                Return Me.mrccodeField
            End Get
            Set
                Me.mrccodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArrayItem puts the entries inside a customfields element, with one customfield child
        ''' per array slot. With IsNullable:=false, a Nothing slot is skipped instead of being
        ''' written as a nil element. A Nothing array leaves out the wrapper completely.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
        Public Property customfields() As customfield()
            Get
                ' Returns the stored array. Arrays cannot grow in place, so adding a field means
                ' building a longer array and assigning it through the setter.
                Return Me.customfieldsField
            End Get
            Set
                Me.customfieldsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Flat record linking an account label to a GL account and an offset account, with a
    ''' description and status. As in the other classes, every value is a String written under an
    ''' element of the same name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class apaccountlabel
        
        ''' <summary>
        ''' Number of the account the label is attached to, kept as text like every other account
        ''' number in this namespace.
        ''' </summary>
        Private glaccountnoField As String
        
        Private accountlabelField As String
        
        Private descriptionField As String
        
        ''' <summary>
        ''' Second account number, used as the offset for this label. Like closingaccountno it is
        ''' only a number, so nothing here confirms that it names an existing account.
        ''' </summary>
        Private offsetglaccountnoField As String
        
        ''' <summary>
        ''' status is free text; any value the server returns is accepted and stored as is.
        ''' </summary>
        Private statusField As String
        
        Public Property glaccountno() As String
            Get
                Return Me.glaccountnoField
            End Get
            Set
                Me.glaccountnoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The label text itself. Nothing here enforces uniqueness among labels or ties a label to
        ''' a single account.
        ''' </summary>
        Public Property accountlabel() As String
            Get
                Return Me.accountlabelField
            End Get
            Set
                Me.accountlabelField = value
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
                ' Stores the value with no check, so the write is accepted whatever the text
                ' contains.
                Me.statusField = value
            End Set
        End Property
    End Class
End Namespace
