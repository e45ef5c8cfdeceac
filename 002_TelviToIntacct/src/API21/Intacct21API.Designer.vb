Namespace API21
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class update_project

        Private projectidField As String

        Private nameField As String

        Private descriptionField As String

        Private parentidField As String

        Private invoicewithparentField As String

        Private projectcategoryField As String

        Private projecttypeField As String

        Private projectstatusField As String

        Private customeridField As String

        Private manageridField As String

        Private custuseridField As String

        Private salescontactidField As String

        Private begindateField As begindate

        Private enddateField As enddate

        Private departmentidField As String

        Private locationidField As String

        Private classidField As String

        Private currencyField As String

        Private billingtypeField As String

        Private termnameField As String

        Private billtoField As billto

        Private shiptoField As shipto

        Private contactinfoField As contactinfo

        Private sonumberField As String

        Private ponumberField As String

        Private poamountField As String

        Private pqnumberField As String

        Private budgetamountField As String

        Private budgetedcostField As String

        Private budgetqtyField As String

        Private userrestrictionsField As String

        Private obspercentcompleteField As String

        Private budgetidField As String

        Private billingrateField As String

        Private billingpricingField As String

        Private expenserateField As String

        Private expensepricingField As String

        Private poaprateField As String

        Private poappricingField As String

        Private statusField As String

        Private projectresourcesField() As projectresource

        Private customfieldsField() As customfield

        Private keyField As String

        Private set_nullsField As update_projectSet_nulls = update_projectSet_nulls.[false]

        Private externalkeyField As update_projectExternalkey = update_projectExternalkey.[false]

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

        Public Property billingtype() As String
            Get
                Return Me.billingtypeField
            End Get
            Set
                Me.billingtypeField = value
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

        <System.Xml.Serialization.XmlArrayItemAttribute("projectresource", GetType(projectresource), IsNullable:=false)>
        Public Property projectresources() As projectresource()
            Get
                Return Me.projectresourcesField
            End Get
            Set
                Me.projectresourcesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set
                Me.customfieldsField = value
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

        <System.Xml.Serialization.XmlAttributeAttribute(),
         System.ComponentModel.DefaultValueAttribute(update_projectSet_nulls.[false])>
        Public Property set_nulls() As update_projectSet_nulls
            Get
                Return Me.set_nullsField
            End Get
            Set
                Me.set_nullsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(),
         System.ComponentModel.DefaultValueAttribute(update_projectExternalkey.[false])>
        Public Property externalkey() As update_projectExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set
                Me.externalkeyField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class delete_project

        Private keyField As String

        Private externalkeyField As delete_projectExternalkey = delete_projectExternalkey.[false]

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
         System.ComponentModel.DefaultValueAttribute(delete_projectExternalkey.[false])>
        Public Property externalkey() As delete_projectExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set
                Me.externalkeyField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class create_billbatch

        Private batchtitleField As String

        Private datecreatedField As datecreated

        Private create_billField() As create_bill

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

        <System.Xml.Serialization.XmlElementAttribute("create_bill")>
        Public Property create_bill() As create_bill()
            Get
                Return Me.create_billField
            End Get
            Set
                Me.create_billField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class create_bill

        Private vendoridField As String

        Private datecreatedField As datecreated

        Private datepostedField As dateposted

        Private itemsField() As Object

        Private batchkeyField As String

        Private billnoField As String

        Private ponumberField As String

        Private onholdField As String

        Private descriptionField As String

        Private externalidField As String

        Private paytoField As payto

        Private returntoField As returnto

        Private basecurrField As String

        Private currencyField As String

        Private items1Field() As Object

        Private items1ElementNameField() As Items1ChoiceType2

        Private noglField As String

        Private supdocidField As String

        Private customfieldsField() As customfield

        Private billitemsField() As lineitem

        Public Property vendorid() As String
            Get
                Return Me.vendoridField
            End Get
            Set
                Me.vendoridField = value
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

        <System.Xml.Serialization.XmlElementAttribute("datedue", GetType(datedue)),
         System.Xml.Serialization.XmlElementAttribute("termname", GetType(String))>
        Public Property Items() As Object()
            Get
                Return Me.itemsField
            End Get
            Set
                Me.itemsField = value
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

        Public Property billno() As String
            Get
                Return Me.billnoField
            End Get
            Set
                Me.billnoField = value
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

        Public Property onhold() As String
            Get
                Return Me.onholdField
            End Get
            Set
                Me.onholdField = value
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

        Public Property externalid() As String
            Get
                Return Me.externalidField
            End Get
            Set
                Me.externalidField = value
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

        Public Property returnto() As returnto
            Get
                Return Me.returntoField
            End Get
            Set
                Me.returntoField = value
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

        <System.Xml.Serialization.XmlElementAttribute("exchrate", GetType(String)),
         System.Xml.Serialization.XmlElementAttribute("exchratedate", GetType(exchratedate)),
         System.Xml.Serialization.XmlElementAttribute("exchratetype", GetType(String)),
         System.Xml.Serialization.XmlChoiceIdentifierAttribute("Items1ElementName")>
        Public Property Items1() As Object()
            Get
                Return Me.items1Field
            End Get
            Set
                Me.items1Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("Items1ElementName"),
         System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property Items1ElementName() As Items1ChoiceType2()
            Get
                Return Me.items1ElementNameField
            End Get
            Set
                Me.items1ElementNameField = value
            End Set
        End Property

        Public Property nogl() As String
            Get
                Return Me.noglField
            End Get
            Set
                Me.noglField = value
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

        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set
                Me.customfieldsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("lineitem", IsNullable:=false)>
        Public Property billitems() As lineitem()
            Get
                Return Me.billitemsField
            End Get
            Set
                Me.billitemsField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class create_apadjustmentbatch

        Private batchtitleField As String

        Private datecreatedField As datecreated

        Private create_apadjustmentField() As create_apadjustment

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

        <System.Xml.Serialization.XmlElementAttribute("create_apadjustment")>
        Public Property create_apadjustment() As create_apadjustment()
            Get
                Return Me.create_apadjustmentField
            End Get
            Set
                Me.create_apadjustmentField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class create_apadjustment

        Private vendoridField As String

        Private datecreatedField As datecreated

        Private datepostedField As dateposted

        Private batchkeyField As String

        Private adjustmentnoField As String

        Private billnoField As String

        Private descriptionField As String

        Private externalidField As String

        Private basecurrField As String

        Private currencyField As String

        Private itemsField() As Object

        Private itemsElementNameField() As ItemsChoiceType10

        Private noglField As String

        Private customfieldsField() As customfield

        Private apadjustmentitemsField() As lineitem

        Public Property vendorid() As String
            Get
                Return Me.vendoridField
            End Get
            Set
                Me.vendoridField = value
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

        Public Property billno() As String
            Get
                Return Me.billnoField
            End Get
            Set
                Me.billnoField = value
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

        <System.Xml.Serialization.XmlElementAttribute("exchrate", GetType(String)),
         System.Xml.Serialization.XmlElementAttribute("exchratedate", GetType(exchratedate)),
         System.Xml.Serialization.XmlElementAttribute("exchratetype", GetType(String)),
         System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemsElementName")>
        Public Property Items() As Object()
            Get
                Return Me.itemsField
            End Get
            Set
                Me.itemsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("ItemsElementName"),
         System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property ItemsElementName() As ItemsChoiceType10()
            Get
                Return Me.itemsElementNameField
            End Get
            Set
                Me.itemsElementNameField = value
            End Set
        End Property

        Public Property nogl() As String
            Get
                Return Me.noglField
            End Get
            Set
                Me.noglField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set
                Me.customfieldsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("lineitem", IsNullable:=false)>
        Public Property apadjustmentitems() As lineitem()
            Get
                Return Me.apadjustmentitemsField
            End Get
            Set
                Me.apadjustmentitemsField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class create_recurringbill

        Private vendoridField As String

        Private datecreatedField As datecreated

        Private recordidField As String

        Private docnumberField As String

        Private descriptionField As String

        Private contractidField As String

        Private contractdescField As String

        Private termnameField As String

        Private currencyField As String

        Private itemsField() As Object

        Private itemsElementNameField() As ItemsChoiceType11

        Private statusField As String

        Private supdocidField As String

        Private paytocontactnameField As String

        Private returntocontactnameField As String

        Private startdateField As startdate

        Private endingField As ending

        Private modenewField As String

        Private intervalField As String

        Private eomField As String

        Private recurbillitemsField() As recurlineitem

        Public Property vendorid() As String
            Get
                Return Me.vendoridField
            End Get
            Set
                Me.vendoridField = value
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

        Public Property recordid() As String
            Get
                Return Me.recordidField
            End Get
            Set
                Me.recordidField = value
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

        Public Property contractid() As String
            Get
                Return Me.contractidField
            End Get
            Set
                Me.contractidField = value
            End Set
        End Property

        Public Property contractdesc() As String
            Get
                Return Me.contractdescField
            End Get
            Set
                Me.contractdescField = value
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

        Public Property currency() As String
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("exchrate", GetType(String)),
         System.Xml.Serialization.XmlElementAttribute("exchratedate", GetType(exchratedate)),
         System.Xml.Serialization.XmlElementAttribute("exchratetype", GetType(String)),
         System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemsElementName")>
        Public Property Items() As Object()
            Get
                Return Me.itemsField
            End Get
            Set
                Me.itemsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("ItemsElementName"),
         System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property ItemsElementName() As ItemsChoiceType11()
            Get
                Return Me.itemsElementNameField
            End Get
            Set
                Me.itemsElementNameField = value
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

        Public Property supdocid() As String
            Get
                Return Me.supdocidField
            End Get
            Set
                Me.supdocidField = value
            End Set
        End Property

        Public Property paytocontactname() As String
            Get
                Return Me.paytocontactnameField
            End Get
            Set
                Me.paytocontactnameField = value
            End Set
        End Property

        Public Property returntocontactname() As String
            Get
                Return Me.returntocontactnameField
            End Get
            Set
                Me.returntocontactnameField = value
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

        Public Property ending() As ending
            Get
                Return Me.endingField
            End Get
            Set
                Me.endingField = value
            End Set
        End Property

        Public Property modenew() As String
            Get
                Return Me.modenewField
            End Get
            Set
                Me.modenewField = value
            End Set
        End Property

        Public Property interval() As String
            Get
                Return Me.intervalField
            End Get
            Set
                Me.intervalField = value
            End Set
        End Property

        Public Property eom() As String
            Get
                Return Me.eomField
            End Get
            Set
                Me.eomField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("recurlineitem", IsNullable:=false)>
        Public Property recurbillitems() As recurlineitem()
            Get
                Return Me.recurbillitemsField
            End Get
            Set
                Me.recurbillitemsField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class recurlineitem

        Private itemField As String

        Private itemElementNameField As ItemChoiceType11

        Private form1099Field As String

        Private amountField As String

        Private memoField As String

        Private locationidField As String

        Private departmentidField As String

        Private projectidField As String

        Private customeridField As String

        Private vendoridField As String

        Private employeeidField As String

        Private itemidField As String

        Private classidField As String

        Private billableField As String

        Private customfieldsField() As customfield

        <System.Xml.Serialization.XmlElementAttribute("accountlabel", GetType(String)),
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
        Public Property ItemElementName() As ItemChoiceType11
            Get
                Return Me.itemElementNameField
            End Get
            Set
                Me.itemElementNameField = value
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

        Public Property amount() As String
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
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

        Public Property billable() As String
            Get
                Return Me.billableField
            End Get
            Set
                Me.billableField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set
                Me.customfieldsField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class reclassify_bill

        Private billnoField As String

        Private referencenoField As String

        Private descriptionField As String

        Private termnameField As String

        Private datedueField As datedue

        Private recpaydateField As recpaydate

        Private paypriorityField As paypriority

        Private onholdField As String

        Private reclassifyitemsField As reclassifyitems

        Private keyField As String

        Public Property billno() As String
            Get
                Return Me.billnoField
            End Get
            Set
                Me.billnoField = value
            End Set
        End Property

        Public Property referenceno() As String
            Get
                Return Me.referencenoField
            End Get
            Set
                Me.referencenoField = value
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

        Public Property termname() As String
            Get
                Return Me.termnameField
            End Get
            Set
                Me.termnameField = value
            End Set
        End Property

        Public Property datedue() As datedue
            Get
                Return Me.datedueField
            End Get
            Set
                Me.datedueField = value
            End Set
        End Property

        Public Property recpaydate() As recpaydate
            Get
                Return Me.recpaydateField
            End Get
            Set
                Me.recpaydateField = value
            End Set
        End Property

        Public Property paypriority() As paypriority
            Get
                Return Me.paypriorityField
            End Get
            Set
                Me.paypriorityField = value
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

        Public Property reclassifyitems() As reclassifyitems
            Get
                Return Me.reclassifyitemsField
            End Get
            Set
                Me.reclassifyitemsField = value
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class reclassifyitems

        Private reclasslineitemField() As reclasslineitem

        <System.Xml.Serialization.XmlElementAttribute("reclasslineitem")>
        Public Property reclasslineitem() As reclasslineitem()
            Get
                Return Me.reclasslineitemField
            End Get
            Set
                Me.reclasslineitemField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"),
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
    Public Class reclasslineitem

        Private itemField As String

        Private itemElementNameField As ItemChoiceType12

        Private memoField As String

        Private locationidField As String

        Private departmentidField As String

        Private customfieldsField() As customfield

        Private projectidField As String

        Private customeridField As String

        Private vendoridField As String

        Private employeeidField As String

        Private itemidField As String

        Private classidField As String

        Private line_numField As String

        <System.Xml.Serialization.XmlElementAttribute("accountlabel", GetType(String)),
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
        Public Property ItemElementName() As ItemChoiceType12
            Get
                Return Me.itemElementNameField
            End Get
            Set
                Me.itemElementNameField = value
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

        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>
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

End Namespace
