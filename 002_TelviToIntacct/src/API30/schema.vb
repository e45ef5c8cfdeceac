' Defines the XML shapes for a request envelope whose function element carries one operation, plus
' the payloads for a consolidation and four record-reading operations. The classes hold no logic
' beyond storing values: calling code fills them in, and System.Xml.Serialization.XmlSerializer
' turns them into XML or builds them back from it. The function class ties the rest together. Its
' Item holds one payload object and ItemElementName names the element that payload is written as,
' so the two must agree before serializing. Option Strict Off lets implicit narrowing and late
' binding compile here, and Option Explicit On still requires every variable to be declared.
Option Strict Off
Option Explicit On

Namespace API30
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Partial Public Class [function]

        ''' <summary>
        ''' Typed Object because the attribute list on Item maps many unrelated classes, plus
        ''' XmlElement, onto this one slot. Readers must check ItemElementName or use TypeOf before
        ''' casting the stored payload.
        ''' </summary>
        Private itemField As Object

        ''' <summary>
        ''' Backs the choice identifier. It is an enum, so a new function object starts at its zero
        ''' member. If Item is then assigned without updating this field, the payload is paired with
        ''' that zero member, which need not match it.
        ''' </summary>
        Private itemElementNameField As ItemChoiceType2

        ''' <summary>
        ''' Nothing by default. XmlSerializer omits an attribute whose value is Nothing, so a
        ''' function without a controlid gets no controlid attribute at all, while an empty string
        ''' writes controlid="".
        ''' </summary>
        Private controlidField As String

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("apply_arpayment", GetType(apply_arpayment)), _
         System.Xml.Serialization.XmlElementAttribute("consolidate", GetType(consolidate)), _
         System.Xml.Serialization.XmlElementAttribute("create", GetType(System.Xml.XmlElement)), _
         System.Xml.Serialization.XmlElementAttribute("create_allocation", GetType(create_allocation)), _
         System.Xml.Serialization.XmlElementAttribute("create_apaccountlabel", GetType(create_apaccountlabel)), _
         System.Xml.Serialization.XmlElementAttribute("create_apadjustment", GetType(create_apadjustment)), _
         System.Xml.Serialization.XmlElementAttribute("create_apadjustmentbatch", GetType(create_apadjustmentbatch)), _
         System.Xml.Serialization.XmlElementAttribute("create_appayment", GetType(create_appayment)), _
         System.Xml.Serialization.XmlElementAttribute("create_apterm", GetType(create_apterm)), _
         System.Xml.Serialization.XmlElementAttribute("create_araccountlabel", GetType(create_araccountlabel)), _
         System.Xml.Serialization.XmlElementAttribute("create_aradjustment", GetType(create_aradjustment)), _
         System.Xml.Serialization.XmlElementAttribute("create_aradjustmentbatch", GetType(create_aradjustmentbatch)), _
         System.Xml.Serialization.XmlElementAttribute("create_arpayment", GetType(create_arpayment)), _
         System.Xml.Serialization.XmlElementAttribute("create_arpaymentbatch", GetType(create_arpaymentbatch)), _
         System.Xml.Serialization.XmlElementAttribute("create_arterm", GetType(create_arterm)), _
         System.Xml.Serialization.XmlElementAttribute("create_bill", GetType(create_bill)), _
         System.Xml.Serialization.XmlElementAttribute("create_billbatch", GetType(create_billbatch)), _
         System.Xml.Serialization.XmlElementAttribute("create_checkingaccount", GetType(create_checkingaccount)), _
         System.Xml.Serialization.XmlElementAttribute("create_class", GetType(create_class)), _
         System.Xml.Serialization.XmlElementAttribute("create_contact", GetType(create_contact)), _
         System.Xml.Serialization.XmlElementAttribute("create_contacttaxgroup", GetType(create_contacttaxgroup)), _
         System.Xml.Serialization.XmlElementAttribute("create_customer", GetType(create_customer)), _
         System.Xml.Serialization.XmlElementAttribute("create_customerachinfo", GetType(create_customerachinfo)), _
         System.Xml.Serialization.XmlElementAttribute("create_customerbankaccount", GetType(create_customerbankaccount)), _
         System.Xml.Serialization.XmlElementAttribute("create_customerchargecard", GetType(create_customerchargecard)), _
         System.Xml.Serialization.XmlElementAttribute("create_department", GetType(create_department)), _
         System.Xml.Serialization.XmlElementAttribute("create_employee", GetType(create_employee)), _
         System.Xml.Serialization.XmlElementAttribute("create_expensereport", GetType(create_expensereport)), _
         System.Xml.Serialization.XmlElementAttribute("create_expensereportbatch", GetType(create_expensereportbatch)), _
         System.Xml.Serialization.XmlElementAttribute("create_expensetype", GetType(create_expensetype)), _
         System.Xml.Serialization.XmlElementAttribute("create_glaccount", GetType(create_glaccount)), _
         System.Xml.Serialization.XmlElementAttribute("create_gltransaction", GetType(create_gltransaction)), _
         System.Xml.Serialization.XmlElementAttribute("create_ictransaction", GetType(create_ictransaction)), _
         System.Xml.Serialization.XmlElementAttribute("create_invoice", GetType(create_invoice)), _
         System.Xml.Serialization.XmlElementAttribute("create_invoicebatch", GetType(create_invoicebatch)), _
         System.Xml.Serialization.XmlElementAttribute("create_invpricelistentry", GetType(create_invpricelistentry)), _
         System.Xml.Serialization.XmlElementAttribute("create_item", GetType(create_item)), _
         System.Xml.Serialization.XmlElementAttribute("create_itemtaxgroup", GetType(create_itemtaxgroup)), _
         System.Xml.Serialization.XmlElementAttribute("create_journal", GetType(create_journal)), _
         System.Xml.Serialization.XmlElementAttribute("create_location", GetType(create_location)), _
         System.Xml.Serialization.XmlElementAttribute("create_locationgroup", GetType(create_locationgroup)), _
         System.Xml.Serialization.XmlElementAttribute("create_paymentrequest", GetType(create_paymentrequest)), _
         System.Xml.Serialization.XmlElementAttribute("create_popricelist", GetType(create_popricelist)), _
         System.Xml.Serialization.XmlElementAttribute("create_potransaction", GetType(create_potransaction)), _
         System.Xml.Serialization.XmlElementAttribute("create_project", GetType(create_project)), _
         System.Xml.Serialization.XmlElementAttribute("create_recurringbill", GetType(create_recurringbill)), _
         System.Xml.Serialization.XmlElementAttribute("create_recurringgltransaction", GetType(create_recurringgltransaction)), _
         System.Xml.Serialization.XmlElementAttribute("create_recurringinvoice", GetType(create_recurringinvoice)), _
         System.Xml.Serialization.XmlElementAttribute("create_recurringstatgltrans", GetType(create_recurringstatgltrans)), _
         System.Xml.Serialization.XmlElementAttribute("create_recursotransaction", GetType(create_recursotransaction)), _
         System.Xml.Serialization.XmlElementAttribute("create_revrecscheduleentry", GetType(create_revrecscheduleentry)), _
         System.Xml.Serialization.XmlElementAttribute("create_savingsaccount", GetType(create_savingsaccount)), _
         System.Xml.Serialization.XmlElementAttribute("create_sopricelist", GetType(create_sopricelist)), _
         System.Xml.Serialization.XmlElementAttribute("create_sotransaction", GetType(create_sotransaction)), _
         System.Xml.Serialization.XmlElementAttribute("create_statglaccount", GetType(create_statglaccount)), _
         System.Xml.Serialization.XmlElementAttribute("create_statgltransaction", GetType(create_statgltransaction)), _
         System.Xml.Serialization.XmlElementAttribute("create_statjournal", GetType(create_statjournal)), _
         System.Xml.Serialization.XmlElementAttribute("create_stkittransaction", GetType(create_stkittransaction)), _
         System.Xml.Serialization.XmlElementAttribute("create_task", GetType(create_task)), _
         System.Xml.Serialization.XmlElementAttribute("create_taxdetail", GetType(create_taxdetail)), _
         System.Xml.Serialization.XmlElementAttribute("create_taxschedule", GetType(create_taxschedule)), _
         System.Xml.Serialization.XmlElementAttribute("create_taxscheduledetail", GetType(create_taxscheduledetail)), _
         System.Xml.Serialization.XmlElementAttribute("create_taxschedulemap", GetType(create_taxschedulemap)), _
         System.Xml.Serialization.XmlElementAttribute("create_territory", GetType(create_territory)), _
         System.Xml.Serialization.XmlElementAttribute("create_timesheet", GetType(create_timesheet)), _
         System.Xml.Serialization.XmlElementAttribute("create_vendor", GetType(create_vendor)), _
         System.Xml.Serialization.XmlElementAttribute("create_vsoeitempricelist", GetType(create_vsoeitempricelist)), _
         System.Xml.Serialization.XmlElementAttribute("create_vsoepricelist", GetType(create_vsoepricelist)), _
         System.Xml.Serialization.XmlElementAttribute("delete", GetType(delete)), _
         System.Xml.Serialization.XmlElementAttribute("delete_allocation", GetType(delete_allocation)), _
         System.Xml.Serialization.XmlElementAttribute("delete_apaccountlabel", GetType(delete_apaccountlabel)), _
         System.Xml.Serialization.XmlElementAttribute("delete_apadjustment", GetType(delete_apadjustment)), _
         System.Xml.Serialization.XmlElementAttribute("delete_apterm", GetType(delete_apterm)), _
         System.Xml.Serialization.XmlElementAttribute("delete_araccountlabel", GetType(delete_araccountlabel)), _
         System.Xml.Serialization.XmlElementAttribute("delete_aradjustment", GetType(delete_aradjustment)), _
         System.Xml.Serialization.XmlElementAttribute("delete_arpayment", GetType(delete_arpayment)), _
         System.Xml.Serialization.XmlElementAttribute("delete_arterm", GetType(delete_arterm)), _
         System.Xml.Serialization.XmlElementAttribute("delete_bill", GetType(delete_bill)), _
         System.Xml.Serialization.XmlElementAttribute("delete_checkingaccount", GetType(delete_checkingaccount)), _
         System.Xml.Serialization.XmlElementAttribute("delete_class", GetType(delete_class)), _
         System.Xml.Serialization.XmlElementAttribute("delete_contact", GetType(delete_contact)), _
         System.Xml.Serialization.XmlElementAttribute("delete_contacttaxgroup", GetType(delete_contacttaxgroup)), _
         System.Xml.Serialization.XmlElementAttribute("delete_customer", GetType(delete_customer)), _
         System.Xml.Serialization.XmlElementAttribute("delete_customerachinfo", GetType(delete_customerachinfo)), _
         System.Xml.Serialization.XmlElementAttribute("delete_customerbankaccount", GetType(delete_customerbankaccount)), _
         System.Xml.Serialization.XmlElementAttribute("delete_customerchargecard", GetType(delete_customerchargecard)), _
         System.Xml.Serialization.XmlElementAttribute("delete_department", GetType(delete_department)), _
         System.Xml.Serialization.XmlElementAttribute("delete_employee", GetType(delete_employee)), _
         System.Xml.Serialization.XmlElementAttribute("delete_expensereport", GetType(delete_expensereport)), _
         System.Xml.Serialization.XmlElementAttribute("delete_expensetype", GetType(delete_expensetype)), _
         System.Xml.Serialization.XmlElementAttribute("delete_glaccount", GetType(delete_glaccount)), _
         System.Xml.Serialization.XmlElementAttribute("delete_gltransaction", GetType(delete_gltransaction)), _
         System.Xml.Serialization.XmlElementAttribute("delete_ictransaction", GetType(delete_ictransaction)), _
         System.Xml.Serialization.XmlElementAttribute("delete_invoice", GetType(delete_invoice)), _
         System.Xml.Serialization.XmlElementAttribute("delete_invpricelistentry", GetType(delete_invpricelistentry)), _
         System.Xml.Serialization.XmlElementAttribute("delete_item", GetType(delete_item)), _
         System.Xml.Serialization.XmlElementAttribute("delete_itemtaxgroup", GetType(delete_itemtaxgroup)), _
         System.Xml.Serialization.XmlElementAttribute("delete_journal", GetType(delete_journal)), _
         System.Xml.Serialization.XmlElementAttribute("delete_location", GetType(delete_location)), _
         System.Xml.Serialization.XmlElementAttribute("delete_paymentrequest", GetType(delete_paymentrequest)), _
         System.Xml.Serialization.XmlElementAttribute("delete_popricelist", GetType(delete_popricelist)), _
         System.Xml.Serialization.XmlElementAttribute("delete_potransaction", GetType(delete_potransaction)), _
         System.Xml.Serialization.XmlElementAttribute("delete_project", GetType(delete_project)), _
         System.Xml.Serialization.XmlElementAttribute("delete_recurringbill", GetType(delete_recurringbill)), _
         System.Xml.Serialization.XmlElementAttribute("delete_recurringgltransaction", GetType(delete_recurringgltransaction)), _
         System.Xml.Serialization.XmlElementAttribute("delete_recurringinvoice", GetType(delete_recurringinvoice)), _
         System.Xml.Serialization.XmlElementAttribute("delete_recurringstatgltrans", GetType(delete_recurringstatgltrans)), _
         System.Xml.Serialization.XmlElementAttribute("delete_recursotransaction", GetType(delete_recursotransaction)), _
         System.Xml.Serialization.XmlElementAttribute("delete_savingsaccount", GetType(delete_savingsaccount)), _
         System.Xml.Serialization.XmlElementAttribute("delete_sopricelist", GetType(delete_sopricelist)), _
         System.Xml.Serialization.XmlElementAttribute("delete_sotransaction", GetType(delete_sotransaction)), _
         System.Xml.Serialization.XmlElementAttribute("delete_statglaccount", GetType(delete_statglaccount)), _
         System.Xml.Serialization.XmlElementAttribute("delete_statjournal", GetType(delete_statjournal)), _
         System.Xml.Serialization.XmlElementAttribute("delete_task", GetType(delete_task)), _
         System.Xml.Serialization.XmlElementAttribute("delete_taxdetail", GetType(delete_taxdetail)), _
         System.Xml.Serialization.XmlElementAttribute("delete_taxschedule", GetType(delete_taxschedule)), _
         System.Xml.Serialization.XmlElementAttribute("delete_taxscheduledetail", GetType(delete_taxscheduledetail)), _
         System.Xml.Serialization.XmlElementAttribute("delete_taxschedulemap", GetType(delete_taxschedulemap)), _
         System.Xml.Serialization.XmlElementAttribute("delete_territory", GetType(delete_territory)), _
         System.Xml.Serialization.XmlElementAttribute("delete_timesheet", GetType(delete_timesheet)), _
         System.Xml.Serialization.XmlElementAttribute("delete_vendor", GetType(delete_vendor)), _
         System.Xml.Serialization.XmlElementAttribute("delete_vsoeitempricelist", GetType(delete_vsoeitempricelist)), _
         System.Xml.Serialization.XmlElementAttribute("delete_vsoepricelist", GetType(delete_vsoepricelist)), _
         System.Xml.Serialization.XmlElementAttribute("describe", GetType(describe)), _
         System.Xml.Serialization.XmlElementAttribute("get", GetType([get])), _
         System.Xml.Serialization.XmlElementAttribute("getAPISession", GetType(getAPISession)), _
         System.Xml.Serialization.XmlElementAttribute("get_accountbalances", GetType(get_accountbalances)), _
         System.Xml.Serialization.XmlElementAttribute("get_accountgroupdetails", GetType(get_accountgroupdetails)), _
         System.Xml.Serialization.XmlElementAttribute("get_apadjustment", GetType(get_apadjustment)), _
         System.Xml.Serialization.XmlElementAttribute("get_applications", GetType(get_applications)), _
         System.Xml.Serialization.XmlElementAttribute("get_aradjustment", GetType(get_aradjustment)), _
         System.Xml.Serialization.XmlElementAttribute("get_araging", GetType(get_araging)), _
         System.Xml.Serialization.XmlElementAttribute("get_bill", GetType(get_bill)), _
         System.Xml.Serialization.XmlElementAttribute("get_closedbooksdate", GetType(get_closedbooksdate)), _
         System.Xml.Serialization.XmlElementAttribute("get_companyprefs", GetType(get_companyprefs)), _
         System.Xml.Serialization.XmlElementAttribute("get_expensereport", GetType(get_expensereport)), _
         System.Xml.Serialization.XmlElementAttribute("get_icitemtotals", GetType(get_icitemtotals)), _
         System.Xml.Serialization.XmlElementAttribute("get_invoice", GetType(get_invoice)), _
         System.Xml.Serialization.XmlElementAttribute("get_list", GetType(get_list)), _
         System.Xml.Serialization.XmlElementAttribute("get_myclients", GetType(get_myclients)), _
         System.Xml.Serialization.XmlElementAttribute("get_salestotals", GetType(get_salestotals)), _
         System.Xml.Serialization.XmlElementAttribute("get_trialbalance", GetType(get_trialbalance)), _
         System.Xml.Serialization.XmlElementAttribute("hold_revrecschedule", GetType(hold_revrecschedule)), _
         System.Xml.Serialization.XmlElementAttribute("init_session", GetType(init_session)), _
         System.Xml.Serialization.XmlElementAttribute("inspect", GetType(inspect)), _
         System.Xml.Serialization.XmlElementAttribute("installApp", GetType(System.Xml.XmlElement)), _
         System.Xml.Serialization.XmlElementAttribute("post_revrecscheduleentry", GetType(post_revrecscheduleentry)), _
         System.Xml.Serialization.XmlElementAttribute("read", GetType(read)), _
         System.Xml.Serialization.XmlElementAttribute("readByName", GetType(readByName)), _
         System.Xml.Serialization.XmlElementAttribute("readByQuery", GetType(readByQuery)), _
         System.Xml.Serialization.XmlElementAttribute("readMore", GetType(readMore)), _
         System.Xml.Serialization.XmlElementAttribute("readRelated", GetType(readRelated)), _
         System.Xml.Serialization.XmlElementAttribute("readReport", GetType(readReport)), _
         System.Xml.Serialization.XmlElementAttribute("readView", GetType(readView)), _
         System.Xml.Serialization.XmlElementAttribute("reclassify_bill", GetType(reclassify_bill)), _
         System.Xml.Serialization.XmlElementAttribute("reclassify_invoice", GetType(reclassify_invoice)), _
         System.Xml.Serialization.XmlElementAttribute("reconcile_bank", GetType(reconcile_bank)), _
         System.Xml.Serialization.XmlElementAttribute("record_cctransaction", GetType(record_cctransaction)), _
         System.Xml.Serialization.XmlElementAttribute("record_deposit", GetType(record_deposit)), _
         System.Xml.Serialization.XmlElementAttribute("record_otherreceipt", GetType(record_otherreceipt)), _
         System.Xml.Serialization.XmlElementAttribute("record_wuadjjournalentries", GetType(record_wuadjjournalentries)), _
         System.Xml.Serialization.XmlElementAttribute("record_wucctransactions", GetType(record_wucctransactions)), _
         System.Xml.Serialization.XmlElementAttribute("record_wudisbursements", GetType(record_wudisbursements)), _
         System.Xml.Serialization.XmlElementAttribute("record_wujournalentries", GetType(record_wujournalentries)), _
         System.Xml.Serialization.XmlElementAttribute("record_wureceipts", GetType(record_wureceipts)), _
         System.Xml.Serialization.XmlElementAttribute("resume_revrecschedule", GetType(resume_revrecschedule)), _
         System.Xml.Serialization.XmlElementAttribute("reverse_appayment", GetType(reverse_appayment)), _
         System.Xml.Serialization.XmlElementAttribute("reverse_bill", GetType(reverse_bill)), _
         System.Xml.Serialization.XmlElementAttribute("reverse_cctransaction", GetType(reverse_cctransaction)), _
         System.Xml.Serialization.XmlElementAttribute("set_companyprefs", GetType(set_companyprefs)), _
         System.Xml.Serialization.XmlElementAttribute("terminate_revrecschedule", GetType(terminate_revrecschedule)), _
         System.Xml.Serialization.XmlElementAttribute("unpost_revrecscheduleentry", GetType(unpost_revrecscheduleentry)), _
         System.Xml.Serialization.XmlElementAttribute("update", GetType(System.Xml.XmlElement)), _
         System.Xml.Serialization.XmlElementAttribute("update_allocation", GetType(update_allocation)), _
         System.Xml.Serialization.XmlElementAttribute("update_apaccountlabel", GetType(update_apaccountlabel)), _
         System.Xml.Serialization.XmlElementAttribute("update_apadjustment", GetType(update_apadjustment)), _
         System.Xml.Serialization.XmlElementAttribute("update_apterm", GetType(update_apterm)), _
         System.Xml.Serialization.XmlElementAttribute("update_araccountlabel", GetType(update_araccountlabel)), _
         System.Xml.Serialization.XmlElementAttribute("update_aradjustment", GetType(update_aradjustment)), _
         System.Xml.Serialization.XmlElementAttribute("update_arterm", GetType(update_arterm)), _
         System.Xml.Serialization.XmlElementAttribute("update_bill", GetType(update_bill)), _
         System.Xml.Serialization.XmlElementAttribute("update_cctransaction", GetType(update_cctransaction)), _
         System.Xml.Serialization.XmlElementAttribute("update_checkingaccount", GetType(update_checkingaccount)), _
         System.Xml.Serialization.XmlElementAttribute("update_contact", GetType(update_contact)), _
         System.Xml.Serialization.XmlElementAttribute("update_customer", GetType(update_customer)), _
         System.Xml.Serialization.XmlElementAttribute("update_customerachinfo", GetType(update_customerachinfo)), _
         System.Xml.Serialization.XmlElementAttribute("update_customerbankaccount", GetType(update_customerbankaccount)), _
         System.Xml.Serialization.XmlElementAttribute("update_customerchargecard", GetType(update_customerchargecard)), _
         System.Xml.Serialization.XmlElementAttribute("update_department", GetType(update_department)), _
         System.Xml.Serialization.XmlElementAttribute("update_employee", GetType(update_employee)), _
         System.Xml.Serialization.XmlElementAttribute("update_expensereport", GetType(update_expensereport)), _
         System.Xml.Serialization.XmlElementAttribute("update_expensetype", GetType(update_expensetype)), _
         System.Xml.Serialization.XmlElementAttribute("update_glaccount", GetType(update_glaccount)), _
         System.Xml.Serialization.XmlElementAttribute("update_ictransaction", GetType(update_ictransaction)), _
         System.Xml.Serialization.XmlElementAttribute("update_invoice", GetType(update_invoice)), _
         System.Xml.Serialization.XmlElementAttribute("update_invpricelistentry", GetType(update_invpricelistentry)), _
         System.Xml.Serialization.XmlElementAttribute("update_item", GetType(update_item)), _
         System.Xml.Serialization.XmlElementAttribute("update_journal", GetType(update_journal)), _
         System.Xml.Serialization.XmlElementAttribute("update_location", GetType(update_location)), _
         System.Xml.Serialization.XmlElementAttribute("update_popricelist", GetType(update_popricelist)), _
         System.Xml.Serialization.XmlElementAttribute("update_potransaction", GetType(update_potransaction)), _
         System.Xml.Serialization.XmlElementAttribute("update_project", GetType(update_project)), _
         System.Xml.Serialization.XmlElementAttribute("update_revrecschedule", GetType(update_revrecschedule)), _
         System.Xml.Serialization.XmlElementAttribute("update_savingsaccount", GetType(update_savingsaccount)), _
         System.Xml.Serialization.XmlElementAttribute("update_sopricelist", GetType(update_sopricelist)), _
         System.Xml.Serialization.XmlElementAttribute("update_sotransaction", GetType(update_sotransaction)), _
         System.Xml.Serialization.XmlElementAttribute("update_statglaccount", GetType(update_statglaccount)), _
         System.Xml.Serialization.XmlElementAttribute("update_task", GetType(update_task)), _
         System.Xml.Serialization.XmlElementAttribute("update_taxdetail", GetType(update_taxdetail)), _
         System.Xml.Serialization.XmlElementAttribute("update_taxschedule", GetType(update_taxschedule)), _
         System.Xml.Serialization.XmlElementAttribute("update_territory", GetType(update_territory)), _
         System.Xml.Serialization.XmlElementAttribute("update_timesheet", GetType(update_timesheet)), _
         System.Xml.Serialization.XmlElementAttribute("update_vendor", GetType(update_vendor)), _
         System.Xml.Serialization.XmlElementAttribute("update_vsoeitempricelist", GetType(update_vsoeitempricelist)), _
         System.Xml.Serialization.XmlElementAttribute("update_vsoepricelist", GetType(update_vsoepricelist)), _
         System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")> _
        Public Property Item() As Object
            Get
                ' The serializer reads the payload through this getter and consults
                ' ItemElementName to pick the element name. For create, installApp and update the
                ' stored object is a raw XmlElement, so its inner content is not checked against
                ' any class shown here.
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                ' Assigning here does not touch ItemElementName. Swapping the payload, say from a
                ' read to a readByQuery object, needs a matching change to ItemElementName, or the
                ' serializer raises an error for the mismatch between the object's type and the
                ' chosen element.
                Me.itemField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ItemElementName() As ItemChoiceType2
            Get
                ' XmlIgnore keeps this value out of the XML, because it only steers the
                ' XmlChoiceIdentifier on Item. After deserialization the serializer sets it to the
                ' member standing for the element it read, e.g. a readByQuery element yields that
                ' member alongside a readByQuery object in Item.
                Return Me.itemElementNameField
            End Get
            Set(ByVal value As ItemChoiceType2)
                ' Set this before or after Item, but before serializing. Only the pair present at
                ' serialization time matters, since neither setter validates the other.
                Me.itemElementNameField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property controlid() As String
            Get
                ' Returned exactly as stored. Nothing here checks its format or uniqueness, so any
                ' rule across several function elements is left to the calling code.
                Return Me.controlidField
            End Get
            Set(ByVal value As String)
                ' XmlAttribute puts this on the function element itself rather than as a child, so
                ' it sits beside whichever payload element Item produces, e.g. <function
                ' controlid="x"><read>...</read></function>.
                Me.controlidField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Partial Public Class consolidate

        ''' <summary>
        ''' Plain text. A Nothing value drops the bookid element from the output, so code that needs
        ''' a book named must set this before serializing.
        ''' </summary>
        Private bookidField As String

        ''' <summary>
        ''' Typed String rather than Boolean, so whatever text the caller supplies is written
        ''' verbatim, with no conversion or validation.
        ''' </summary>
        Private offlineField As String

        ''' <summary>
        ''' Stored and written as given. No address format check happens in this class.
        ''' </summary>
        Private emailField As String

        ''' <summary>
        ''' Holds an instance of the reportingperiodname type. The property below shares that name,
        ''' and VB resolves each use by context, so these declarations still refer to the type.
        ''' </summary>
        Private reportingperiodnameField As reportingperiodname

        ''' <summary>
        ''' Nothing by default, in which case no entities element is written. A zero-length array
        ''' instead writes an empty entities element.
        ''' </summary>
        Private entitiesField() As csnentity

        '''<remarks/>
        Public Property bookid() As String
            Get
                ' Returns the field directly with no default supplied, so an unset book id comes
                ' back as Nothing.
                Return Me.bookidField
            End Get
            Set(ByVal value As String)
                ' Accepts any string, including Nothing. The XML element is named bookid, taken
                ' from the property name because no XmlElement attribute overrides it.
                Me.bookidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property offline() As String
            Get
                ' Callers comparing this value must match the exact text that was read, since it
                ' is never normalized to a Boolean.
                Return Me.offlineField
            End Get
            Set(ByVal value As String)
                ' An empty string and Nothing differ on output: an empty string writes an empty
                ' offline element, while Nothing leaves the element out.
                Me.offlineField = value
            End Set
        End Property

        '''<remarks/>
        Public Property email() As String
            Get
                ' If the incoming XML lacks an email element, the deserializer never calls the
                ' setter and this stays Nothing.
                Return Me.emailField
            End Get
            Set(ByVal value As String)
                ' Stored without trimming or case changes, so the text appears in the XML exactly
                ' as assigned.
                Me.emailField = value
            End Set
        End Property

        '''<remarks/>
        Public Property reportingperiodname() As reportingperiodname
            Get
                ' Returns the stored reference, so changes made through it to the
                ' reportingperiodname object also show up when this consolidate instance is
                ' serialized.
                Return Me.reportingperiodnameField
            End Get
            Set(ByVal value As reportingperiodname)
                ' Assigning Nothing removes the reportingperiodname element from the output,
                ' because null reference members without IsNullable are skipped.
                Me.reportingperiodnameField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("csnentity", IsNullable:=False)> _
        Public Property entities() As csnentity()
            Get
                ' Hands back the same array instance, not a copy, so editing its slots changes
                ' what gets serialized later.
                Return Me.entitiesField
            End Get
            Set(ByVal value As csnentity())
                ' XmlArrayItem wraps entries as <entities><csnentity>…</csnentity>…</entities>.
                ' With IsNullable False, Nothing slots are skipped, so a three-slot array with one
                ' Nothing writes two csnentity elements.
                Me.entitiesField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Partial Public Class read

        ''' <summary>
        ''' Names the kind of object to read, as text. The read class itself does not set the
        ''' element name; that comes from the ItemElementName paired with this payload in
        ''' function.Item.
        ''' </summary>
        Private objectField As String

        ''' <summary>
        ''' A single string, not a list. If several keys are needed they must already be joined into
        ''' this one value, since nothing here splits or joins them.
        ''' </summary>
        Private keysField As String

        ''' <summary>
        ''' One string for the requested fields. Nothing omits the fields element from the request
        ''' entirely.
        ''' </summary>
        Private fieldsField As String

        ''' <summary>
        ''' Free text with no enumeration behind it, so a misspelled format is written unchanged.
        ''' </summary>
        Private returnFormatField As String

        ''' <summary>
        ''' Optional, like every member here. Leaving it Nothing means no docparid element appears
        ''' in the read request.
        ''' </summary>
        Private docparidField As String

        '''<remarks/>
        Public Property [object]() As String
            Get
                ' The brackets let the keyword Object serve as a member name. They do not reach
                ' the XML, so the element is written as object.
                Return Me.objectField
            End Get
            Set(ByVal value As String)
                ' Stored without trimming, so surrounding whitespace is written into the object
                ' element as-is.
                Me.objectField = value
            End Set
        End Property

        '''<remarks/>
        Public Property keys() As String
            Get
                ' Returns the joined key text exactly as stored or as read from XML.
                Return Me.keysField
            End Get
            Set(ByVal value As String)
                ' An empty string still produces an empty keys element, which differs from
                ' Nothing, where the element is left out.
                Me.keysField = value
            End Set
        End Property

        '''<remarks/>
        Public Property fields() As String
            Get
                ' Returns Nothing when the incoming XML had no fields element, so code reading a
                ' deserialized request should test for Nothing before splitting the text.
                Return Me.fieldsField
            End Get
            Set(ByVal value As String)
                ' Stored verbatim. Spacing and separators inside the string pass through
                ' untouched.
                Me.fieldsField = value
            End Set
        End Property

        '''<remarks/>
        Public Property returnFormat() As String
            Get
                ' No default is substituted when unset. The value stays Nothing until it is
                ' assigned or read from XML.
                Return Me.returnFormatField
            End Get
            Set(ByVal value As String)
                ' Written as the returnFormat element with its mixed-case spelling. The element
                ' name comes from the property name, and XML names are case-sensitive, so renaming
                ' this property changes the XML.
                Me.returnFormatField = value
            End Set
        End Property

        '''<remarks/>
        Public Property docparid() As String
            Get
                ' Gives back the stored text. The class never derives it from other members.
                Return Me.docparidField
            End Get
            Set(ByVal value As String)
                ' Last member of read. Its member set matches readByName exactly, so in XML the
                ' two differ only by the element name chosen on function.Item.
                Me.docparidField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Partial Public Class readByName

        ''' <summary>
        ''' Same role as the object field in read. The type placed in function.Item, together with
        ''' ItemElementName, decides whether a readByName element is produced rather than a read
        ''' element.
        ''' </summary>
        Private objectField As String

        ''' <summary>
        ''' Holds the key text as one string. Any joining the request needs must be done before
        ''' assignment.
        ''' </summary>
        Private keysField As String

        ''' <summary>
        ''' Nothing leaves the fields element out, while an empty string writes it empty.
        ''' </summary>
        Private fieldsField As String

        ''' <summary>
        ''' Text only, so assigning an unknown format name raises no error here.
        ''' </summary>
        Private returnFormatField As String

        ''' <summary>
        ''' Unset leaves the docparid element off this readByName request.
        ''' </summary>
        Private docparidField As String

        '''<remarks/>
        Public Property [object]() As String
            Get
                ' Reads back whatever object text the caller or deserializer stored, with no
                ' lookup or validation.
                Return Me.objectField
            End Get
            Set(ByVal value As String)
                ' No trimming is applied, so " X " and "X" produce different object elements.
                Me.objectField = value
            End Set
        End Property

        '''<remarks/>
        Public Property keys() As String
            Get
                ' Returns the same string instance that was stored, with no copy or reformatting.
                Return Me.keysField
            End Get
            Set(ByVal value As String)
                ' Any delimiter inside the value is the caller's choice. This class treats the
                ' whole string as opaque.
                Me.keysField = value
            End Set
        End Property

        '''<remarks/>
        Public Property fields() As String
            Get
                ' Comes back as Nothing after deserializing XML that lacked a fields element under
                ' readByName.
                Return Me.fieldsField
            End Get
            Set(ByVal value As String)
                ' Assigning overwrites any earlier value outright, with no merging of field lists.
                Me.fieldsField = value
            End Set
        End Property

        '''<remarks/>
        Public Property returnFormat() As String
            Get
                ' Returns the format text exactly as set. Nothing here interprets it.
                Return Me.returnFormatField
            End Get
            Set(ByVal value As String)
                ' Characters such as & or < are escaped by the serializer on output, so no manual
                ' escaping is needed when assigning.
                Me.returnFormatField = value
            End Set
        End Property

        '''<remarks/>
        Public Property docparid() As String
            Get
                ' Returns Nothing unless a value was assigned or present in the incoming XML.
                Return Me.docparidField
            End Get
            Set(ByVal value As String)
                ' Stored as plain text and serialized as the docparid child element of readByName.
                Me.docparidField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Partial Public Class readByQuery

        ''' <summary>
        ''' Plays the same role as the object field in read. readByQuery replaces keys with query
        ''' and pagesize and keeps the other members.
        ''' </summary>
        Private objectField As String

        ''' <summary>
        ''' The query is held as one opaque string. XmlSerializer escapes characters such as &lt;
        ''' and &amp; when writing it, so a condition like a &lt; 5 needs no manual escaping.
        ''' </summary>
        Private queryField As String

        ''' <summary>
        ''' Kept as text, so a value like "100" is written unchanged and a non-numeric value is not
        ''' rejected before serialization.
        ''' </summary>
        Private pagesizeField As String

        ''' <summary>
        ''' Nothing omits the fields element from the readByQuery output.
        ''' </summary>
        Private fieldsField As String

        ''' <summary>
        ''' Unvalidated text, written as the returnFormat element when not Nothing.
        ''' </summary>
        Private returnFormatField As String

        ''' <summary>
        ''' Optional. No docparid element is written while this stays Nothing.
        ''' </summary>
        Private docparidField As String

        '''<remarks/>
        Public Property [object]() As String
            Get
                ' Returns the stored object text with no lookup against known object kinds.
                Return Me.objectField
            End Get
            Set(ByVal value As String)
                ' Assigning does not clear or reset query or pagesize, so a reused instance keeps
                ' its earlier query.
                Me.objectField = value
            End Set
        End Property

        '''<remarks/>
        Public Property query() As String
            Get
                ' Returns the condition text as stored. It is not parsed or checked for syntax
                ' here.
                Return Me.queryField
            End Get
            Set(ByVal value As String)
                ' On deserialization the serializer unescapes the element text, so &lt; in the XML
                ' arrives here as <.
                Me.queryField = value
            End Set
        End Property

        '''<remarks/>
        Public Property pagesize() As String
            Get
                ' Callers needing a number must parse this themselves, for example Integer.Parse
                ' on "100", and handle Nothing when the element was absent.
                Return Me.pagesizeField
            End Get
            Set(ByVal value As String)
                ' No range check is made, so zero, negative or very large values are stored as
                ' text just like valid ones.
                Me.pagesizeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property fields() As String
            Get
                ' Returns Nothing when no fields element was read or assigned.
                Return Me.fieldsField
            End Get
            Set(ByVal value As String)
                ' Replaces the whole field list string in one assignment.
                Me.fieldsField = value
            End Set
        End Property

        '''<remarks/>
        Public Property returnFormat() As String
            Get
                ' Returns the raw format text with no default filled in.
                Return Me.returnFormatField
            End Get
            Set(ByVal value As String)
                ' Stored as given and emitted under the mixed-case element name returnFormat.
                Me.returnFormatField = value
            End Set
        End Property

        '''<remarks/>
        Public Property docparid() As String
            Get
                ' Returns Nothing unless a docparid was supplied.
                Return Me.docparidField
            End Get
            Set(ByVal value As String)
                ' Last member of readByQuery, written only when a value other than Nothing is set.
                Me.docparidField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Partial Public Class readRelated

        ''' <summary>
        ''' Names the kind of object whose related records are wanted. It is stored as text, like in
        ''' the other reading classes.
        ''' </summary>
        Private objectField As String

        ''' <summary>
        ''' One string holding the keys to start from. No splitting happens in this class.
        ''' </summary>
        Private keysField As String

        ''' <summary>
        ''' Names the relation to follow as plain text. Unlike the other three reading classes,
        ''' readRelated has no docparid member, so there is no such element to set.
        ''' </summary>
        Private relationField As String

        ''' <summary>
        ''' Nothing omits the fields element from the readRelated output.
        ''' </summary>
        Private fieldsField As String

        ''' <summary>
        ''' Free text for the response format. Unknown values are accepted without error.
        ''' </summary>
        Private returnFormatField As String

        '''<remarks/>
        Public Property [object]() As String
            Get
                ' Returns the stored object text unchanged.
                Return Me.objectField
            End Get
            Set(ByVal value As String)
                ' Stored verbatim, so case and whitespace reach the XML exactly as assigned.
                Me.objectField = value
            End Set
        End Property

        '''<remarks/>
        Public Property keys() As String
            Get
                ' Returns the key string exactly as stored or read from XML.
                Return Me.keysField
            End Get
            Set(ByVal value As String)
                ' An empty string writes an empty keys element, while Nothing leaves the element
                ' out.
                Me.keysField = value
            End Set
        End Property

        '''<remarks/>
        Public Property relation() As String
            Get
                ' Returns Nothing when the XML lacked a relation element, so deserialized requests
                ' should be checked before use.
                Return Me.relationField
            End Get
            Set(ByVal value As String)
                ' No check ties the relation name to the object value, so any pairing the caller
                ' assigns is serialized.
                Me.relationField = value
            End Set
        End Property

        '''<remarks/>
        Public Property fields() As String
            Get
                ' Returns the requested field list as a single string.
                Return Me.fieldsField
            End Get
            Set(ByVal value As String)
                ' Overwrites the whole list string, with no merging.
                Me.fieldsField = value
            End Set
        End Property

        '''<remarks/>
        Public Property returnFormat() As String
            Get
                ' Returns the stored format text with no default substituted.
                Return Me.returnFormatField
            End Get
            Set(ByVal value As String)
                ' Written as the returnFormat element under readRelated whenever the value is not
                ' Nothing.
                Me.returnFormatField = value
            End Set
        End Property
    End Class
End Namespace
