#Region "Imports"
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization
Imports System.ComponentModel
#End Region

#Region "Namespace Intacct.api21"
Namespace API21
<System.SerializableAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
Partial Public Class updatesubtotal
    Inherits Object

    Private descriptionField As String

    Private totalField As String

    Private absvalField As String

    Private percentvalField As String

    Private locationidField As String

    Private departmentidField As String

    Private projectidField As String

    Private customeridField As String

    Private vendoridField As String

    Private employeeidField As String

    Private classidField As String

    Private itemidField As String

    Private customfieldsField() As customfield

    Public Property description() As String
        Get
            Return Me.descriptionField
        End Get
        Set(value As String)
            Me.descriptionField = value
        End Set
    End Property

    Public Property total() As String
        Get
            Return Me.totalField
        End Get
        Set(value As String)
            Me.totalField = value
        End Set
    End Property

    Public Property absval() As String
        Get
            Return Me.absvalField
        End Get
        Set(value As String)
            Me.absvalField = value
        End Set
    End Property

    Public Property percentval() As String
        Get
            Return Me.percentvalField
        End Get
        Set(value As String)
            Me.percentvalField = value
        End Set
    End Property

    Public Property locationid() As String
        Get
            Return Me.locationidField
        End Get
        Set(value As String)
            Me.locationidField = value
        End Set
    End Property

    Public Property departmentid() As String
        Get
            Return Me.departmentidField
        End Get
        Set(value As String)
            Me.departmentidField = value
        End Set
    End Property

    Public Property projectid() As String
        Get
            Return Me.projectidField
        End Get
        Set(value As String)
            Me.projectidField = value
        End Set
    End Property

    Public Property customerid() As String
        Get
            Return Me.customeridField
        End Get
        Set(value As String)
            Me.customeridField = value
        End Set
    End Property

    Public Property vendorid() As String
        Get
            Return Me.vendoridField
        End Get
        Set(value As String)
            Me.vendoridField = value
        End Set
    End Property

    Public Property employeeid() As String
        Get
            Return Me.employeeidField
        End Get
        Set(value As String)
            Me.employeeidField = value
        End Set
    End Property

    Public Property classid() As String
        Get
            Return Me.classidField
        End Get
        Set(value As String)
            Me.classidField = value
        End Set
    End Property

    Public Property itemid() As String
        Get
            Return Me.itemidField
        End Get
        Set(value As String)
            Me.itemidField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>
    Public Property customfields() As customfield()
        Get
            Return Me.customfieldsField
        End Get
        Set(value() As customfield)
            Me.customfieldsField = value
        End Set
    End Property
End Class

<System.SerializableAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
Partial Public Class update_sotransaction
    Inherits Object

    Private datecreatedField As datecreated

    Private datepostedField As dateposted

    Private referencenoField As String

    Private termnameField As String

    Private datedueField As datedue

    Private origdocdateField As origdocdate

    Private messageField As String

    Private shippingmethodField As String

    Private shiptoField As shipto

    Private billtoField As billto

    Private supdocidField As String

    Private externalidField As String

    Private basecurrField As String

    Private currencyField As String

    Private itemsField() As Object

    Private itemsElementNameField() As ItemsChoiceType8

    Private vsoepricelistField As String

    Private customfieldsField() As customfield

    Private stateField As String

    Private updatesotransitemsField() As Object

    Private updatesubtotalsField() As updatesubtotal

    Private keyField As String

    Private set_nullsField As update_sotransactionSet_nulls

    Private externalkeyField As update_sotransactionExternalkey

    Private disablevalidationField As update_sotransactionDisablevalidation

    Public Sub New()
        MyBase.New()
        Me.set_nullsField = update_sotransactionSet_nulls.[false]
        Me.externalkeyField = update_sotransactionExternalkey.[false]
        Me.disablevalidationField = update_sotransactionDisablevalidation.[false]
    End Sub

    Public Property datecreated() As datecreated
        Get
            Return Me.datecreatedField
        End Get
        Set(value As datecreated)
            Me.datecreatedField = value
        End Set
    End Property

    Public Property dateposted() As dateposted
        Get
            Return Me.datepostedField
        End Get
        Set(value As dateposted)
            Me.datepostedField = value
        End Set
    End Property

    Public Property referenceno() As String
        Get
            Return Me.referencenoField
        End Get
        Set(value As String)
            Me.referencenoField = value
        End Set
    End Property

    Public Property termname() As String
        Get
            Return Me.termnameField
        End Get
        Set(value As String)
            Me.termnameField = value
        End Set
    End Property

    Public Property datedue() As datedue
        Get
            Return Me.datedueField
        End Get
        Set(value As datedue)
            Me.datedueField = value
        End Set
    End Property

    Public Property origdocdate() As origdocdate
        Get
            Return Me.origdocdateField
        End Get
        Set(value As origdocdate)
            Me.origdocdateField = value
        End Set
    End Property

    Public Property message() As String
        Get
            Return Me.messageField
        End Get
        Set(value As String)
            Me.messageField = value
        End Set
    End Property

    Public Property shippingmethod() As String
        Get
            Return Me.shippingmethodField
        End Get
        Set(value As String)
            Me.shippingmethodField = value
        End Set
    End Property

    Public Property shipto() As shipto
        Get
            Return Me.shiptoField
        End Get
        Set(value As shipto)
            Me.shiptoField = value
        End Set
    End Property

    Public Property billto() As billto
        Get
            Return Me.billtoField
        End Get
        Set(value As billto)
            Me.billtoField = value
        End Set
    End Property

    Public Property supdocid() As String
        Get
            Return Me.supdocidField
        End Get
        Set(value As String)
            Me.supdocidField = value
        End Set
    End Property

    Public Property externalid() As String
        Get
            Return Me.externalidField
        End Get
        Set(value As String)
            Me.externalidField = value
        End Set
    End Property

    Public Property basecurr() As String
        Get
            Return Me.basecurrField
        End Get
        Set(value As String)
            Me.basecurrField = value
        End Set
    End Property

    Public Property currency() As String
        Get
            Return Me.currencyField
        End Get
        Set(value As String)
            Me.currencyField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("exchrate", GetType(String)), _
     System.Xml.Serialization.XmlElementAttribute("exchratedate", GetType(exchratedate)), _
     System.Xml.Serialization.XmlElementAttribute("exchratetype", GetType(String)), _
     System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemsElementName")>
    Public Property Items() As Object()
        Get
            Return Me.itemsField
        End Get
        Set(value() As Object)
            Me.itemsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("ItemsElementName"), System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property ItemsElementName() As ItemsChoiceType8()
        Get
            Return Me.itemsElementNameField
        End Get
        Set(value() As ItemsChoiceType8)
            Me.itemsElementNameField = value
        End Set
    End Property

    Public Property vsoepricelist() As String
        Get
            Return Me.vsoepricelistField
        End Get
        Set(value As String)
            Me.vsoepricelistField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>
    Public Property customfields() As customfield()
        Get
            Return Me.customfieldsField
        End Get
        Set(value() As customfield)
            Me.customfieldsField = value
        End Set
    End Property

    Public Property state() As String
        Get
            Return Me.stateField
        End Get
        Set(value As String)
            Me.stateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlArrayItemAttribute("sotransitem", GetType(sotransitem), IsNullable:=False), _
     System.Xml.Serialization.XmlArrayItemAttribute("updatesotransitem", GetType(updatesotransitem), IsNullable:=False)>
    Public Property updatesotransitems() As Object()
        Get
            Return Me.updatesotransitemsField
        End Get
        Set(value() As Object)
            Me.updatesotransitemsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlArrayItemAttribute("updatesubtotal", IsNullable:=False)>
    Public Property updatesubtotals() As updatesubtotal()
        Get
            Return Me.updatesubtotalsField
        End Get
        Set(value() As updatesubtotal)
            Me.updatesubtotalsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property key() As String
        Get
            Return Me.keyField
        End Get
        Set(value As String)
            Me.keyField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute(), DefaultValueAttribute(update_sotransactionSet_nulls.[false])> _
    Public Property set_nulls() As update_sotransactionSet_nulls
        Get
            Return Me.set_nullsField
        End Get
        Set(value As update_sotransactionSet_nulls)
            Me.set_nullsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute(), DefaultValueAttribute(update_sotransactionExternalkey.[false])> _
    Public Property externalkey() As update_sotransactionExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set(value As update_sotransactionExternalkey)
            Me.externalkeyField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute(), DefaultValueAttribute(update_sotransactionDisablevalidation.[false])> _
    Public Property disablevalidation() As update_sotransactionDisablevalidation
        Get
            Return Me.disablevalidationField
        End Get
        Set(value As update_sotransactionDisablevalidation)
            Me.disablevalidationField = value
        End Set
    End Property
End Class

<System.SerializableAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
Partial Public Class updatesotransitem
    Inherits Object

    Private bundlenumberField As String

    Private itemidField As String

    Private itemdescField As String

    Private taxableField As String

    Private warehouseidField As String

    Private quantityField As String

    Private unitField As String

    Private discountpercentField As String

    Private priceField As String

    Private discsurchargememoField As String

    Private locationidField As String

    Private departmentidField As String

    Private memoField As String

    Private itemdetailsField() As itemdetail

    Private customfieldsField() As customfield

    Private revrectemplateField As String

    Private revrecstartdateField As revrecstartdate

    Private revrecenddateField As revrecenddate

    Private renewalmacroField As String

    Private projectidField As String

    Private customeridField As String

    Private vendoridField As String

    Private employeeidField As String

    Private classidField As String

    Private fulfillmentstatusField As fulfillmentstatus

    Private tasknoField As String

    Private billingtemplateField As String

    Private line_numField As String

    Public Property bundlenumber() As String
        Get
            Return Me.bundlenumberField
        End Get
        Set(value As String)
            Me.bundlenumberField = value
        End Set
    End Property

    Public Property itemid() As String
        Get
            Return Me.itemidField
        End Get
        Set(value As String)
            Me.itemidField = value
        End Set
    End Property

    Public Property itemdesc() As String
        Get
            Return Me.itemdescField
        End Get
        Set(value As String)
            Me.itemdescField = value
        End Set
    End Property

    Public Property taxable() As String
        Get
            Return Me.taxableField
        End Get
        Set(value As String)
            Me.taxableField = value
        End Set
    End Property

    Public Property warehouseid() As String
        Get
            Return Me.warehouseidField
        End Get
        Set(value As String)
            Me.warehouseidField = value
        End Set
    End Property

    Public Property quantity() As String
        Get
            Return Me.quantityField
        End Get
        Set(value As String)
            Me.quantityField = value
        End Set
    End Property

    Public Property unit() As String
        Get
            Return Me.unitField
        End Get
        Set(value As String)
            Me.unitField = value
        End Set
    End Property

    Public Property discountpercent() As String
        Get
            Return Me.discountpercentField
        End Get
        Set(value As String)
            Me.discountpercentField = value
        End Set
    End Property

    Public Property price() As String
        Get
            Return Me.priceField
        End Get
        Set(value As String)
            Me.priceField = value
        End Set
    End Property

    Public Property discsurchargememo() As String
        Get
            Return Me.discsurchargememoField
        End Get
        Set(value As String)
            Me.discsurchargememoField = value
        End Set
    End Property

    Public Property locationid() As String
        Get
            Return Me.locationidField
        End Get
        Set(value As String)
            Me.locationidField = value
        End Set
    End Property

    Public Property departmentid() As String
        Get
            Return Me.departmentidField
        End Get
        Set(value As String)
            Me.departmentidField = value
        End Set
    End Property

    Public Property memo() As String
        Get
            Return Me.memoField
        End Get
        Set(value As String)
            Me.memoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlArrayItemAttribute("itemdetail", IsNullable:=False)>
    Public Property itemdetails() As itemdetail()
        Get
            Return Me.itemdetailsField
        End Get
        Set(value() As itemdetail)
            Me.itemdetailsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>
    Public Property customfields() As customfield()
        Get
            Return Me.customfieldsField
        End Get
        Set(value() As customfield)
            Me.customfieldsField = value
        End Set
    End Property

    Public Property revrectemplate() As String
        Get
            Return Me.revrectemplateField
        End Get
        Set(value As String)
            Me.revrectemplateField = value
        End Set
    End Property

    Public Property revrecstartdate() As revrecstartdate
        Get
            Return Me.revrecstartdateField
        End Get
        Set(value As revrecstartdate)
            Me.revrecstartdateField = value
        End Set
    End Property

    Public Property revrecenddate() As revrecenddate
        Get
            Return Me.revrecenddateField
        End Get
        Set(value As revrecenddate)
            Me.revrecenddateField = value
        End Set
    End Property

    Public Property renewalmacro() As String
        Get
            Return Me.renewalmacroField
        End Get
        Set(value As String)
            Me.renewalmacroField = value
        End Set
    End Property

    Public Property projectid() As String
        Get
            Return Me.projectidField
        End Get
        Set(value As String)
            Me.projectidField = value
        End Set
    End Property

    Public Property customerid() As String
        Get
            Return Me.customeridField
        End Get
        Set(value As String)
            Me.customeridField = value
        End Set
    End Property

    Public Property vendorid() As String
        Get
            Return Me.vendoridField
        End Get
        Set(value As String)
            Me.vendoridField = value
        End Set
    End Property

    Public Property employeeid() As String
        Get
            Return Me.employeeidField
        End Get
        Set(value As String)
            Me.employeeidField = value
        End Set
    End Property

    Public Property classid() As String
        Get
            Return Me.classidField
        End Get
        Set(value As String)
            Me.classidField = value
        End Set
    End Property

    Public Property fulfillmentstatus() As fulfillmentstatus
        Get
            Return Me.fulfillmentstatusField
        End Get
        Set(value As fulfillmentstatus)
            Me.fulfillmentstatusField = value
        End Set
    End Property

    Public Property taskno() As String
        Get
            Return Me.tasknoField
        End Get
        Set(value As String)
            Me.tasknoField = value
        End Set
    End Property

    Public Property billingtemplate() As String
        Get
            Return Me.billingtemplateField
        End Get
        Set(value As String)
            Me.billingtemplateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property line_num() As String
        Get
            Return Me.line_numField
        End Get
        Set(value As String)
            Me.line_numField = value
        End Set
    End Property
End Class

<System.SerializableAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
Partial Public Class update_potransaction
    Inherits Object

    Private datecreatedField As datecreated

    Private datepostedField As dateposted

    Private referencenoField As String

    Private vendordocnoField As String

    Private termnameField As String

    Private datedueField As datedue

    Private messageField As String

    Private shippingmethodField As String

    Private returntoField As returnto

    Private paytoField As payto

    Private supdocidField As String

    Private externalidField As String

    Private basecurrField As String

    Private currencyField As String

    Private itemsField() As Object

    Private itemsElementNameField() As ItemsChoiceType9

    Private customfieldsField() As customfield

    Private stateField As String

    Private updatepotransitemsField() As Object

    Private updatesubtotalsField() As updatesubtotal

    Private keyField As String

    Private set_nullsField As update_potransactionSet_nulls

    Private externalkeyField As update_potransactionExternalkey

    Public Sub New()
        MyBase.New()
        Me.set_nullsField = update_potransactionSet_nulls.[false]
        Me.externalkeyField = update_potransactionExternalkey.[false]
    End Sub

    Public Property datecreated() As datecreated
        Get
            Return Me.datecreatedField
        End Get
        Set(value As datecreated)
            Me.datecreatedField = value
        End Set
    End Property

    Public Property dateposted() As dateposted
        Get
            Return Me.datepostedField
        End Get
        Set(value As dateposted)
            Me.datepostedField = value
        End Set
    End Property

    Public Property referenceno() As String
        Get
            Return Me.referencenoField
        End Get
        Set(value As String)
            Me.referencenoField = value
        End Set
    End Property

    Public Property vendordocno() As String
        Get
            Return Me.vendordocnoField
        End Get
        Set(value As String)
            Me.vendordocnoField = value
        End Set
    End Property

    Public Property termname() As String
        Get
            Return Me.termnameField
        End Get
        Set(value As String)
            Me.termnameField = value
        End Set
    End Property

    Public Property datedue() As datedue
        Get
            Return Me.datedueField
        End Get
        Set(value As datedue)
            Me.datedueField = value
        End Set
    End Property

    Public Property message() As String
        Get
            Return Me.messageField
        End Get
        Set(value As String)
            Me.messageField = value
        End Set
    End Property

    Public Property shippingmethod() As String
        Get
            Return Me.shippingmethodField
        End Get
        Set(value As String)
            Me.shippingmethodField = value
        End Set
    End Property

    Public Property returnto() As returnto
        Get
            Return Me.returntoField
        End Get
        Set(value As returnto)
            Me.returntoField = value
        End Set
    End Property

    Public Property payto() As payto
        Get
            Return Me.paytoField
        End Get
        Set(value As payto)
            Me.paytoField = value
        End Set
    End Property

    Public Property supdocid() As String
        Get
            Return Me.supdocidField
        End Get
        Set(value As String)
            Me.supdocidField = value
        End Set
    End Property

    Public Property externalid() As String
        Get
            Return Me.externalidField
        End Get
        Set(value As String)
            Me.externalidField = value
        End Set
    End Property

    Public Property basecurr() As String
        Get
            Return Me.basecurrField
        End Get
        Set(value As String)
            Me.basecurrField = value
        End Set
    End Property

    Public Property currency() As String
        Get
            Return Me.currencyField
        End Get
        Set(value As String)
            Me.currencyField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("exchrate", GetType(String)), _
     System.Xml.Serialization.XmlElementAttribute("exchratedate", GetType(exchratedate)), _
     System.Xml.Serialization.XmlElementAttribute("exchratetype", GetType(String)), _
     System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemsElementName")>
    Public Property Items() As Object()
        Get
            Return Me.itemsField
        End Get
        Set(value() As Object)
            Me.itemsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("ItemsElementName"), System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property ItemsElementName() As ItemsChoiceType9()
        Get
            Return Me.itemsElementNameField
        End Get
        Set(value() As ItemsChoiceType9)
            Me.itemsElementNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>
    Public Property customfields() As customfield()
        Get
            Return Me.customfieldsField
        End Get
        Set(value() As customfield)
            Me.customfieldsField = value
        End Set
    End Property

    Public Property state() As String
        Get
            Return Me.stateField
        End Get
        Set(value As String)
            Me.stateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlArrayItemAttribute("potransitem", GetType(potransitem), IsNullable:=False), _
     System.Xml.Serialization.XmlArrayItemAttribute("updatepotransitem", GetType(updatepotransitem), IsNullable:=False)>
    Public Property updatepotransitems() As Object()
        Get
            Return Me.updatepotransitemsField
        End Get
        Set(value() As Object)
            Me.updatepotransitemsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlArrayItemAttribute("updatesubtotal", IsNullable:=False)>
    Public Property updatesubtotals() As updatesubtotal()
        Get
            Return Me.updatesubtotalsField
        End Get
        Set(value() As updatesubtotal)
            Me.updatesubtotalsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property key() As String
        Get
            Return Me.keyField
        End Get
        Set(value As String)
            Me.keyField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute(), DefaultValueAttribute(update_potransactionSet_nulls.[false])> _
    Public Property set_nulls() As update_potransactionSet_nulls
        Get
            Return Me.set_nullsField
        End Get
        Set(value As update_potransactionSet_nulls)
            Me.set_nullsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute(), DefaultValueAttribute(update_potransactionExternalkey.[false])> _
    Public Property externalkey() As update_potransactionExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set(value As update_potransactionExternalkey)
            Me.externalkeyField = value
        End Set
    End Property
End Class

<System.SerializableAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
Partial Public Class updatepotransitem
    Inherits Object

    Private itemidField As String

    Private itemdescField As String

    Private taxableField As String

    Private warehouseidField As String

    Private quantityField As String

    Private unitField As String

    Private priceField As String

    Private locationidField As String

    Private departmentidField As String

    Private memoField As String

    Private itemdetailsField() As itemdetail

    Private customfieldsField() As customfield

    Private projectidField As String

    Private customeridField As String

    Private vendoridField As String

    Private employeeidField As String

    Private classidField As String

    Private billableField As String

    Private line_numField As String

    Public Property itemid() As String
        Get
            Return Me.itemidField
        End Get
        Set(value As String)
            Me.itemidField = value
        End Set
    End Property

    Public Property itemdesc() As String
        Get
            Return Me.itemdescField
        End Get
        Set(value As String)
            Me.itemdescField = value
        End Set
    End Property

    Public Property taxable() As String
        Get
            Return Me.taxableField
        End Get
        Set(value As String)
            Me.taxableField = value
        End Set
    End Property

    Public Property warehouseid() As String
        Get
            Return Me.warehouseidField
        End Get
        Set(value As String)
            Me.warehouseidField = value
        End Set
    End Property

    Public Property quantity() As String
        Get
            Return Me.quantityField
        End Get
        Set(value As String)
            Me.quantityField = value
        End Set
    End Property

    Public Property unit() As String
        Get
            Return Me.unitField
        End Get
        Set(value As String)
            Me.unitField = value
        End Set
    End Property

    Public Property price() As String
        Get
            Return Me.priceField
        End Get
        Set(value As String)
            Me.priceField = value
        End Set
    End Property

    Public Property locationid() As String
        Get
            Return Me.locationidField
        End Get
        Set(value As String)
            Me.locationidField = value
        End Set
    End Property

    Public Property departmentid() As String
        Get
            Return Me.departmentidField
        End Get
        Set(value As String)
            Me.departmentidField = value
        End Set
    End Property

    Public Property memo() As String
        Get
            Return Me.memoField
        End Get
        Set(value As String)
            Me.memoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlArrayItemAttribute("itemdetail", IsNullable:=False)>
    Public Property itemdetails() As itemdetail()
        Get
            Return Me.itemdetailsField
        End Get
        Set(value() As itemdetail)
            Me.itemdetailsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>
    Public Property customfields() As customfield()
        Get
            Return Me.customfieldsField
        End Get
        Set(value() As customfield)
            Me.customfieldsField = value
        End Set
    End Property

    Public Property projectid() As String
        Get
            Return Me.projectidField
        End Get
        Set(value As String)
            Me.projectidField = value
        End Set
    End Property

    Public Property customerid() As String
        Get
            Return Me.customeridField
        End Get
        Set(value As String)
            Me.customeridField = value
        End Set
    End Property

    Public Property vendorid() As String
        Get
            Return Me.vendoridField
        End Get
        Set(value As String)
            Me.vendoridField = value
        End Set
    End Property

    Public Property employeeid() As String
        Get
            Return Me.employeeidField
        End Get
        Set(value As String)
            Me.employeeidField = value
        End Set
    End Property

    Public Property classid() As String
        Get
            Return Me.classidField
        End Get
        Set(value As String)
            Me.classidField = value
        End Set
    End Property

    Public Property billable() As String
        Get
            Return Me.billableField
        End Get
        Set(value As String)
            Me.billableField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property line_num() As String
        Get
            Return Me.line_numField
        End Get
        Set(value As String)
            Me.line_numField = value
        End Set
    End Property
End Class

<System.SerializableAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
Partial Public Class create_item
    Inherits Object

    Private itemidField As String

    Private nameField As String

    Private statusField As String

    Private itemtypeField As String

    Private enable_binsField As String

    Private extended_descriptionField As String

    Private productlineidField As String

    Private substituteidField As String

    Private ship_weightField As String

    Private datelastsoldField As datelastsold

    Private datelastrecvdField As datelastrecvd

    Private taxableField As String

    Private cost_methodField As String

    Private standard_costField As String

    Private average_costField As String

    Private base_priceField As String

    Private standard_unitField As String

    Private purchase_unitField As String

    Private purchase_unit_factorField As String

    Private sales_unitField As String

    Private sales_unit_factorField As String

    Private default_warehouseField As String

    Private glgroupField As String

    Private noteField As String

    Private inventory_precisionField As String

    Private purchasing_precisionField As String

    Private sales_precisionField As String

    Private upcField As String

    Private hasstartenddatesField As String

    Private term_periodField As String

    Private defaultnoofperiodsField As String

    Private computepriceforshorttermField As String

    Private itaxgroupField As itaxgroup

    Private revenue_postingField As String

    Private vendlineitemsField() As vendlineitem

    Private whslineitemsField() As whslineitem

    Private complineitemsField() As complineitem

    Private taxcodeField As String

    Private vsoecategoryField As String

    Private vsoedlvrstatusField As String

    Private vsoerevdefstatusField As String

    Private incomeaccountField As String

    Private invaccountField As String

    Private expenseaccountField As String

    Private cogsaccountField As String

    Private offsetoeglaccountField As String

    Private offsetpoglaccountField As String

    Private defrevaccountField As String

    Private uomgrpField As String

    Private customfieldsField() As customfield

    Private ignoreduplicatesField As create_itemIgnoreduplicates

    Public Sub New()
        MyBase.New()
        Me.ignoreduplicatesField = create_itemIgnoreduplicates.[false]
    End Sub

    Public Property itemid() As String
        Get
            Return Me.itemidField
        End Get
        Set(value As String)
            Me.itemidField = value
        End Set
    End Property

    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set(value As String)
            Me.nameField = value
        End Set
    End Property

    Public Property status() As String
        Get
            Return Me.statusField
        End Get
        Set(value As String)
            Me.statusField = value
        End Set
    End Property

    Public Property itemtype() As String
        Get
            Return Me.itemtypeField
        End Get
        Set(value As String)
            Me.itemtypeField = value
        End Set
    End Property

    Public Property enable_bins() As String
        Get
            Return Me.enable_binsField
        End Get
        Set(value As String)
            Me.enable_binsField = value
        End Set
    End Property

    Public Property extended_description() As String
        Get
            Return Me.extended_descriptionField
        End Get
        Set(value As String)
            Me.extended_descriptionField = value
        End Set
    End Property

    Public Property productlineid() As String
        Get
            Return Me.productlineidField
        End Get
        Set(value As String)
            Me.productlineidField = value
        End Set
    End Property

    Public Property substituteid() As String
        Get
            Return Me.substituteidField
        End Get
        Set(value As String)
            Me.substituteidField = value
        End Set
    End Property

    Public Property ship_weight() As String
        Get
            Return Me.ship_weightField
        End Get
        Set(value As String)
            Me.ship_weightField = value
        End Set
    End Property

    Public Property datelastsold() As datelastsold
        Get
            Return Me.datelastsoldField
        End Get
        Set(value As datelastsold)
            Me.datelastsoldField = value
        End Set
    End Property

    Public Property datelastrecvd() As datelastrecvd
        Get
            Return Me.datelastrecvdField
        End Get
        Set(value As datelastrecvd)
            Me.datelastrecvdField = value
        End Set
    End Property

    Public Property taxable() As String
        Get
            Return Me.taxableField
        End Get
        Set(value As String)
            Me.taxableField = value
        End Set
    End Property

    Public Property cost_method() As String
        Get
            Return Me.cost_methodField
        End Get
        Set(value As String)
            Me.cost_methodField = value
        End Set
    End Property

    Public Property standard_cost() As String
        Get
            Return Me.standard_costField
        End Get
        Set(value As String)
            Me.standard_costField = value
        End Set
    End Property

    Public Property average_cost() As String
        Get
            Return Me.average_costField
        End Get
        Set(value As String)
            Me.average_costField = value
        End Set
    End Property

    Public Property base_price() As String
        Get
            Return Me.base_priceField
        End Get
        Set(value As String)
            Me.base_priceField = value
        End Set
    End Property

    Public Property standard_unit() As String
        Get
            Return Me.standard_unitField
        End Get
        Set(value As String)
            Me.standard_unitField = value
        End Set
    End Property

    Public Property purchase_unit() As String
        Get
            Return Me.purchase_unitField
        End Get
        Set(value As String)
            Me.purchase_unitField = value
        End Set
    End Property

    Public Property purchase_unit_factor() As String
        Get
            Return Me.purchase_unit_factorField
        End Get
        Set(value As String)
            Me.purchase_unit_factorField = value
        End Set
    End Property

    Public Property sales_unit() As String
        Get
            Return Me.sales_unitField
        End Get
        Set(value As String)
            Me.sales_unitField = value
        End Set
    End Property

    Public Property sales_unit_factor() As String
        Get
            Return Me.sales_unit_factorField
        End Get
        Set(value As String)
            Me.sales_unit_factorField = value
        End Set
    End Property

    Public Property default_warehouse() As String
        Get
            Return Me.default_warehouseField
        End Get
        Set(value As String)
            Me.default_warehouseField = value
        End Set
    End Property

    Public Property glgroup() As String
        Get
            Return Me.glgroupField
        End Get
        Set(value As String)
            Me.glgroupField = value
        End Set
    End Property

    Public Property note() As String
        Get
            Return Me.noteField
        End Get
        Set(value As String)
            Me.noteField = value
        End Set
    End Property

    Public Property inventory_precision() As String
        Get
            Return Me.inventory_precisionField
        End Get
        Set(value As String)
            Me.inventory_precisionField = value
        End Set
    End Property

    Public Property purchasing_precision() As String
        Get
            Return Me.purchasing_precisionField
        End Get
        Set(value As String)
            Me.purchasing_precisionField = value
        End Set
    End Property

    Public Property sales_precision() As String
        Get
            Return Me.sales_precisionField
        End Get
        Set(value As String)
            Me.sales_precisionField = value
        End Set
    End Property

    Public Property upc() As String
        Get
            Return Me.upcField
        End Get
        Set(value As String)
            Me.upcField = value
        End Set
    End Property

    Public Property hasstartenddates() As String
        Get
            Return Me.hasstartenddatesField
        End Get
        Set(value As String)
            Me.hasstartenddatesField = value
        End Set
    End Property

    Public Property term_period() As String
        Get
            Return Me.term_periodField
        End Get
        Set(value As String)
            Me.term_periodField = value
        End Set
    End Property

    Public Property defaultnoofperiods() As String
        Get
            Return Me.defaultnoofperiodsField
        End Get
        Set(value As String)
            Me.defaultnoofperiodsField = value
        End Set
    End Property

    Public Property computepriceforshortterm() As String
        Get
            Return Me.computepriceforshorttermField
        End Get
        Set(value As String)
            Me.computepriceforshorttermField = value
        End Set
    End Property

    Public Property itaxgroup() As itaxgroup
        Get
            Return Me.itaxgroupField
        End Get
        Set(value As itaxgroup)
            Me.itaxgroupField = value
        End Set
    End Property

    Public Property revenue_posting() As String
        Get
            Return Me.revenue_postingField
        End Get
        Set(value As String)
            Me.revenue_postingField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlArrayItemAttribute("vendlineitem", IsNullable:=False)>
    Public Property vendlineitems() As vendlineitem()
        Get
            Return Me.vendlineitemsField
        End Get
        Set(value() As vendlineitem)
            Me.vendlineitemsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlArrayItemAttribute("whslineitem", IsNullable:=False)>
    Public Property whslineitems() As whslineitem()
        Get
            Return Me.whslineitemsField
        End Get
        Set(value() As whslineitem)
            Me.whslineitemsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlArrayItemAttribute("complineitem", IsNullable:=False)>
    Public Property complineitems() As complineitem()
        Get
            Return Me.complineitemsField
        End Get
        Set(value() As complineitem)
            Me.complineitemsField = value
        End Set
    End Property

    Public Property taxcode() As String
        Get
            Return Me.taxcodeField
        End Get
        Set(value As String)
            Me.taxcodeField = value
        End Set
    End Property

    Public Property vsoecategory() As String
        Get
            Return Me.vsoecategoryField
        End Get
        Set(value As String)
            Me.vsoecategoryField = value
        End Set
    End Property

    Public Property vsoedlvrstatus() As String
        Get
            Return Me.vsoedlvrstatusField
        End Get
        Set(value As String)
            Me.vsoedlvrstatusField = value
        End Set
    End Property

    Public Property vsoerevdefstatus() As String
        Get
            Return Me.vsoerevdefstatusField
        End Get
        Set(value As String)
            Me.vsoerevdefstatusField = value
        End Set
    End Property

    Public Property incomeaccount() As String
        Get
            Return Me.incomeaccountField
        End Get
        Set(value As String)
            Me.incomeaccountField = value
        End Set
    End Property

    Public Property invaccount() As String
        Get
            Return Me.invaccountField
        End Get
        Set(value As String)
            Me.invaccountField = value
        End Set
    End Property

    Public Property expenseaccount() As String
        Get
            Return Me.expenseaccountField
        End Get
        Set(value As String)
            Me.expenseaccountField = value
        End Set
    End Property

    Public Property cogsaccount() As String
        Get
            Return Me.cogsaccountField
        End Get
        Set(value As String)
            Me.cogsaccountField = value
        End Set
    End Property

    Public Property offsetoeglaccount() As String
        Get
            Return Me.offsetoeglaccountField
        End Get
        Set(value As String)
            Me.offsetoeglaccountField = value
        End Set
    End Property

    Public Property offsetpoglaccount() As String
        Get
            Return Me.offsetpoglaccountField
        End Get
        Set(value As String)
            Me.offsetpoglaccountField = value
        End Set
    End Property

    Public Property defrevaccount() As String
        Get
            Return Me.defrevaccountField
        End Get
        Set(value As String)
            Me.defrevaccountField = value
        End Set
    End Property

    Public Property uomgrp() As String
        Get
            Return Me.uomgrpField
        End Get
        Set(value As String)
            Me.uomgrpField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)>
    Public Property customfields() As customfield()
        Get
            Return Me.customfieldsField
        End Get
        Set(value() As customfield)
            Me.customfieldsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute(), System.ComponentModel.DefaultValueAttribute(create_itemIgnoreduplicates.[false])>
    Public Property ignoreduplicates() As create_itemIgnoreduplicates
        Get
            Return Me.ignoreduplicatesField
        End Get
        Set(value As create_itemIgnoreduplicates)
            Me.ignoreduplicatesField = value
        End Set
    End Property
End Class

<System.SerializableAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
Partial Public Class itaxgroup
    Inherits Object

    Private keyField As String

    Private nameField As String

    Public Property key() As String
        Get
            Return Me.keyField
        End Get
        Set(value As String)
            Me.keyField = value
        End Set
    End Property

    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set(value As String)
            Me.nameField = value
        End Set
    End Property
End Class

<System.SerializableAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
Partial Public Class vendlineitem
    Inherits Object

    Private vendoridField As String

    Private stocknoField As String

    Private leadtimeField As String

    Private econorderqtyField As String

    Public Property vendorid() As String
        Get
            Return Me.vendoridField
        End Get
        Set(value As String)
            Me.vendoridField = value
        End Set
    End Property

    Public Property stockno() As String
        Get
            Return Me.stocknoField
        End Get
        Set(value As String)
            Me.stocknoField = value
        End Set
    End Property

    Public Property leadtime() As String
        Get
            Return Me.leadtimeField
        End Get
        Set(value As String)
            Me.leadtimeField = value
        End Set
    End Property

    Public Property econorderqty() As String
        Get
            Return Me.econorderqtyField
        End Get
        Set(value As String)
            Me.econorderqtyField = value
        End Set
    End Property
End Class

End Namespace
#End Region
