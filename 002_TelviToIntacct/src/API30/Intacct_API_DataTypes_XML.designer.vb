Namespace API30
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Partial Public Class expense

        Private itemField As Object

        Private amountField As amount

        Private currencyField As currency

        Private trx_amountField As trx_amount

        Private exchratedateField As exchratedate

        Private exchratetypeField As exchratetype

        Private exchrateField As exchrate

        Private expensedateField As expensedate

        Private memoField As memo

        Private form1099Field As form1099

        Private paidforField As paidfor

        Private locationidField As locationid

        Private departmentidField As departmentid

        Private customfieldsField() As customfield

        Private projectidField As projectid

        Private customeridField As customerid

        Private vendoridField As vendorid

        Private employeeidField As employeeid

        Private itemidField As itemid

        Private classidField As classid

        Private billableField As billable

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("expensetype", GetType(expensetype)), _
         System.Xml.Serialization.XmlElementAttribute("glaccountno", GetType(glaccountno))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property

        '''<remarks/>
        Public Property amount() As amount
            Get
                Return Me.amountField
            End Get
            Set(ByVal value As amount)
                Me.amountField = value
            End Set
        End Property

        '''<remarks/>
        Public Property currency() As currency
            Get
                Return Me.currencyField
            End Get
            Set(ByVal value As currency)
                Me.currencyField = value
            End Set
        End Property

        '''<remarks/>
        Public Property trx_amount() As trx_amount
            Get
                Return Me.trx_amountField
            End Get
            Set(ByVal value As trx_amount)
                Me.trx_amountField = value
            End Set
        End Property

        '''<remarks/>
        Public Property exchratedate() As exchratedate
            Get
                Return Me.exchratedateField
            End Get
            Set(ByVal value As exchratedate)
                Me.exchratedateField = value
            End Set
        End Property

        '''<remarks/>
        Public Property exchratetype() As exchratetype
            Get
                Return Me.exchratetypeField
            End Get
            Set(ByVal value As exchratetype)
                Me.exchratetypeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property exchrate() As exchrate
            Get
                Return Me.exchrateField
            End Get
            Set(ByVal value As exchrate)
                Me.exchrateField = value
            End Set
        End Property

        '''<remarks/>
        Public Property expensedate() As expensedate
            Get
                Return Me.expensedateField
            End Get
            Set(ByVal value As expensedate)
                Me.expensedateField = value
            End Set
        End Property

        '''<remarks/>
        Public Property memo() As memo
            Get
                Return Me.memoField
            End Get
            Set(ByVal value As memo)
                Me.memoField = value
            End Set
        End Property

        '''<remarks/>
        Public Property form1099() As form1099
            Get
                Return Me.form1099Field
            End Get
            Set(ByVal value As form1099)
                Me.form1099Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property paidfor() As paidfor
            Get
                Return Me.paidforField
            End Get
            Set(ByVal value As paidfor)
                Me.paidforField = value
            End Set
        End Property

        '''<remarks/>
        Public Property locationid() As locationid
            Get
                Return Me.locationidField
            End Get
            Set(ByVal value As locationid)
                Me.locationidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property departmentid() As departmentid
            Get
                Return Me.departmentidField
            End Get
            Set(ByVal value As departmentid)
                Me.departmentidField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)> _
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set(ByVal value() As customfield)
                Me.customfieldsField = value
            End Set
        End Property

        '''<remarks/>
        Public Property projectid() As projectid
            Get
                Return Me.projectidField
            End Get
            Set(ByVal value As projectid)
                Me.projectidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property customerid() As customerid
            Get
                Return Me.customeridField
            End Get
            Set(ByVal value As customerid)
                Me.customeridField = value
            End Set
        End Property

        '''<remarks/>
        Public Property vendorid() As vendorid
            Get
                Return Me.vendoridField
            End Get
            Set(ByVal value As vendorid)
                Me.vendoridField = value
            End Set
        End Property

        '''<remarks/>
        Public Property employeeid() As employeeid
            Get
                Return Me.employeeidField
            End Get
            Set(ByVal value As employeeid)
                Me.employeeidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property itemid() As itemid
            Get
                Return Me.itemidField
            End Get
            Set(ByVal value As itemid)
                Me.itemidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property classid() As classid
            Get
                Return Me.classidField
            End Get
            Set(ByVal value As classid)
                Me.classidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property billable() As billable
            Get
                Return Me.billableField
            End Get
            Set(ByVal value As billable)
                Me.billableField = value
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
    Partial Public Class glentry

        Private trtypeField As trtype

        Private amountField As amount

        Private glaccountnoField As glaccountno

        Private documentField As document

        Private datecreatedField As datecreated

        Private memoField As memo

        Private locationidField As locationid

        Private departmentidField As departmentid

        Private customfieldsField() As customfield

        Private recon_dateField As recon_date

        Private currencyField As currency

        Private itemsField() As Object

        '''<remarks/>
        Public Property trtype() As trtype
            Get
                Return Me.trtypeField
            End Get
            Set(ByVal value As trtype)
                Me.trtypeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property amount() As amount
            Get
                Return Me.amountField
            End Get
            Set(ByVal value As amount)
                Me.amountField = value
            End Set
        End Property

        '''<remarks/>
        Public Property glaccountno() As glaccountno
            Get
                Return Me.glaccountnoField
            End Get
            Set(ByVal value As glaccountno)
                Me.glaccountnoField = value
            End Set
        End Property

        '''<remarks/>
        Public Property document() As document
            Get
                Return Me.documentField
            End Get
            Set(ByVal value As document)
                Me.documentField = value
            End Set
        End Property

        '''<remarks/>
        Public Property datecreated() As datecreated
            Get
                Return Me.datecreatedField
            End Get
            Set(ByVal value As datecreated)
                Me.datecreatedField = value
            End Set
        End Property

        '''<remarks/>
        Public Property memo() As memo
            Get
                Return Me.memoField
            End Get
            Set(ByVal value As memo)
                Me.memoField = value
            End Set
        End Property

        '''<remarks/>
        Public Property locationid() As locationid
            Get
                Return Me.locationidField
            End Get
            Set(ByVal value As locationid)
                Me.locationidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property departmentid() As departmentid
            Get
                Return Me.departmentidField
            End Get
            Set(ByVal value As departmentid)
                Me.departmentidField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)> _
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set(ByVal value() As customfield)
                Me.customfieldsField = value
            End Set
        End Property

        '''<remarks/>
        Public Property recon_date() As recon_date
            Get
                Return Me.recon_dateField
            End Get
            Set(ByVal value As recon_date)
                Me.recon_dateField = value
            End Set
        End Property

        '''<remarks/>
        Public Property currency() As currency
            Get
                Return Me.currencyField
            End Get
            Set(ByVal value As currency)
                Me.currencyField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("exchrate", GetType(exchrate)), _
         System.Xml.Serialization.XmlElementAttribute("exchratedate", GetType(exchratedate)), _
         System.Xml.Serialization.XmlElementAttribute("exchratetype", GetType(exchratetype))> _
        Public Property Items() As Object()
            Get
                Return Me.itemsField
            End Get
            Set(ByVal value() As Object)
                Me.itemsField = value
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
    Partial Public Class gltransaction

        Private journalidField As journalid

        Private datecreatedField As datecreated

        Private descriptionField As description

        Private gltransactionentriesField As gltransactionentries

        '''<remarks/>
        Public Property journalid() As journalid
            Get
                Return Me.journalidField
            End Get
            Set(ByVal value As journalid)
                Me.journalidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property datecreated() As datecreated
            Get
                Return Me.datecreatedField
            End Get
            Set(ByVal value As datecreated)
                Me.datecreatedField = value
            End Set
        End Property

        '''<remarks/>
        Public Property description() As description
            Get
                Return Me.descriptionField
            End Get
            Set(ByVal value As description)
                Me.descriptionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property gltransactionentries() As gltransactionentries
            Get
                Return Me.gltransactionentriesField
            End Get
            Set(ByVal value As gltransactionentries)
                Me.gltransactionentriesField = value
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
    Partial Public Class gltransactionentries

        Private glentryField As glentry

        Private glentry1Field As glentry

        Private glentry2Field() As glentry

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property glentry() As glentry
            Get
                Return Me.glentryField
            End Get
            Set(ByVal value As glentry)
                Me.glentryField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("glentry", Order:=1)> _
        Public Property glentry1() As glentry
            Get
                Return Me.glentry1Field
            End Get
            Set(ByVal value As glentry)
                Me.glentry1Field = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("glentry", Order:=2)> _
        Public Property glentry2() As glentry()
            Get
                Return Me.glentry2Field
            End Get
            Set(ByVal value() As glentry)
                Me.glentry2Field = value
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
    Partial Public Class stkittransitem

        Private itemidField As itemid

        Private itemdescField As itemdesc

        Private warehouseidField As warehouseid

        Private quantityField As quantity

        Private unitField As unit

        Private locationidField As locationid

        Private departmentidField As departmentid

        Private customfieldsField() As customfield

        '''<remarks/>
        Public Property itemid() As itemid
            Get
                Return Me.itemidField
            End Get
            Set(ByVal value As itemid)
                Me.itemidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property itemdesc() As itemdesc
            Get
                Return Me.itemdescField
            End Get
            Set(ByVal value As itemdesc)
                Me.itemdescField = value
            End Set
        End Property

        '''<remarks/>
        Public Property warehouseid() As warehouseid
            Get
                Return Me.warehouseidField
            End Get
            Set(ByVal value As warehouseid)
                Me.warehouseidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property quantity() As quantity
            Get
                Return Me.quantityField
            End Get
            Set(ByVal value As quantity)
                Me.quantityField = value
            End Set
        End Property

        '''<remarks/>
        Public Property unit() As unit
            Get
                Return Me.unitField
            End Get
            Set(ByVal value As unit)
                Me.unitField = value
            End Set
        End Property

        '''<remarks/>
        Public Property locationid() As locationid
            Get
                Return Me.locationidField
            End Get
            Set(ByVal value As locationid)
                Me.locationidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property departmentid() As departmentid
            Get
                Return Me.departmentidField
            End Get
            Set(ByVal value As departmentid)
                Me.departmentidField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)> _
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set(ByVal value() As customfield)
                Me.customfieldsField = value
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
    Partial Public Class ictransitem

        Private itemidField As itemid

        Private itemdescField As itemdesc

        Private warehouseidField As warehouseid

        Private quantityField As quantity

        Private unitField As unit

        Private costField As cost

        Private locationidField As locationid

        Private departmentidField As departmentid

        Private itemdetailsField() As itemdetail

        Private customfieldsField() As customfield

        Private projectidField As projectid

        Private customeridField As customerid

        Private vendoridField As vendorid

        Private employeeidField As employeeid

        Private classidField As classid

        '''<remarks/>
        Public Property itemid() As itemid
            Get
                Return Me.itemidField
            End Get
            Set(ByVal value As itemid)
                Me.itemidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property itemdesc() As itemdesc
            Get
                Return Me.itemdescField
            End Get
            Set(ByVal value As itemdesc)
                Me.itemdescField = value
            End Set
        End Property

        '''<remarks/>
        Public Property warehouseid() As warehouseid
            Get
                Return Me.warehouseidField
            End Get
            Set(ByVal value As warehouseid)
                Me.warehouseidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property quantity() As quantity
            Get
                Return Me.quantityField
            End Get
            Set(ByVal value As quantity)
                Me.quantityField = value
            End Set
        End Property

        '''<remarks/>
        Public Property unit() As unit
            Get
                Return Me.unitField
            End Get
            Set(ByVal value As unit)
                Me.unitField = value
            End Set
        End Property

        '''<remarks/>
        Public Property cost() As cost
            Get
                Return Me.costField
            End Get
            Set(ByVal value As cost)
                Me.costField = value
            End Set
        End Property

        '''<remarks/>
        Public Property locationid() As locationid
            Get
                Return Me.locationidField
            End Get
            Set(ByVal value As locationid)
                Me.locationidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property departmentid() As departmentid
            Get
                Return Me.departmentidField
            End Get
            Set(ByVal value As departmentid)
                Me.departmentidField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("itemdetail", IsNullable:=False)> _
        Public Property itemdetails() As itemdetail()
            Get
                Return Me.itemdetailsField
            End Get
            Set(ByVal value() As itemdetail)
                Me.itemdetailsField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)> _
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set(ByVal value() As customfield)
                Me.customfieldsField = value
            End Set
        End Property

        '''<remarks/>
        Public Property projectid() As projectid
            Get
                Return Me.projectidField
            End Get
            Set(ByVal value As projectid)
                Me.projectidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property customerid() As customerid
            Get
                Return Me.customeridField
            End Get
            Set(ByVal value As customerid)
                Me.customeridField = value
            End Set
        End Property

        '''<remarks/>
        Public Property vendorid() As vendorid
            Get
                Return Me.vendoridField
            End Get
            Set(ByVal value As vendorid)
                Me.vendoridField = value
            End Set
        End Property

        '''<remarks/>
        Public Property employeeid() As employeeid
            Get
                Return Me.employeeidField
            End Get
            Set(ByVal value As employeeid)
                Me.employeeidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property classid() As classid
            Get
                Return Me.classidField
            End Get
            Set(ByVal value As classid)
                Me.classidField = value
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
    Partial Public Class itemdetail

        Private quantityField As quantity

        Private itemField As Object

        Private aisleField As aisle

        Private rowField As row

        Private binField As bin

        Private itemexpirationField As itemexpiration

        '''<remarks/>
        Public Property quantity() As quantity
            Get
                Return Me.quantityField
            End Get
            Set(ByVal value As quantity)
                Me.quantityField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("lotno", GetType(lotno)), _
         System.Xml.Serialization.XmlElementAttribute("serialno", GetType(serialno))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property

        '''<remarks/>
        Public Property aisle() As aisle
            Get
                Return Me.aisleField
            End Get
            Set(ByVal value As aisle)
                Me.aisleField = value
            End Set
        End Property

        '''<remarks/>
        Public Property row() As row
            Get
                Return Me.rowField
            End Get
            Set(ByVal value As row)
                Me.rowField = value
            End Set
        End Property

        '''<remarks/>
        Public Property bin() As bin
            Get
                Return Me.binField
            End Get
            Set(ByVal value As bin)
                Me.binField = value
            End Set
        End Property

        '''<remarks/>
        Public Property itemexpiration() As itemexpiration
            Get
                Return Me.itemexpirationField
            End Get
            Set(ByVal value As itemexpiration)
                Me.itemexpirationField = value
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
    Partial Public Class reclasslineitem

        Private itemField As Object

        Private memoField As memo

        Private locationidField As locationid

        Private departmentidField As departmentid

        Private customfieldsField() As customfield

        Private projectidField As projectid

        Private customeridField As customerid

        Private vendoridField As vendorid

        Private employeeidField As employeeid

        Private itemidField As itemid

        Private classidField As classid

        Private line_numField As String

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("accountlabel", GetType(accountlabel)), _
         System.Xml.Serialization.XmlElementAttribute("glaccountno", GetType(glaccountno))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property

        '''<remarks/>
        Public Property memo() As memo
            Get
                Return Me.memoField
            End Get
            Set(ByVal value As memo)
                Me.memoField = value
            End Set
        End Property

        '''<remarks/>
        Public Property locationid() As locationid
            Get
                Return Me.locationidField
            End Get
            Set(ByVal value As locationid)
                Me.locationidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property departmentid() As departmentid
            Get
                Return Me.departmentidField
            End Get
            Set(ByVal value As departmentid)
                Me.departmentidField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)> _
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set(ByVal value() As customfield)
                Me.customfieldsField = value
            End Set
        End Property

        '''<remarks/>
        Public Property projectid() As projectid
            Get
                Return Me.projectidField
            End Get
            Set(ByVal value As projectid)
                Me.projectidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property customerid() As customerid
            Get
                Return Me.customeridField
            End Get
            Set(ByVal value As customerid)
                Me.customeridField = value
            End Set
        End Property

        '''<remarks/>
        Public Property vendorid() As vendorid
            Get
                Return Me.vendoridField
            End Get
            Set(ByVal value As vendorid)
                Me.vendoridField = value
            End Set
        End Property

        '''<remarks/>
        Public Property employeeid() As employeeid
            Get
                Return Me.employeeidField
            End Get
            Set(ByVal value As employeeid)
                Me.employeeidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property itemid() As itemid
            Get
                Return Me.itemidField
            End Get
            Set(ByVal value As itemid)
                Me.itemidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property classid() As classid
            Get
                Return Me.classidField
            End Get
            Set(ByVal value As classid)
                Me.classidField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property line_num() As String
            Get
                Return Me.line_numField
            End Get
            Set(ByVal value As String)
                Me.line_numField = value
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
    Partial Public Class potransitem

        Private itemidField As itemid

        Private itemdescField As itemdesc

        Private taxableField As taxable

        Private warehouseidField As warehouseid

        Private quantityField As quantity

        Private unitField As unit

        Private priceField As price

        Private locationidField As locationid

        Private departmentidField As departmentid

        Private memoField As memo

        Private itemdetailsField() As itemdetail

        Private form1099Field As form1099

        Private customfieldsField() As customfield

        Private projectidField As projectid

        Private customeridField As customerid

        Private vendoridField As vendorid

        Private employeeidField As employeeid

        Private classidField As classid

        Private billableField As billable

        '''<remarks/>
        Public Property itemid() As itemid
            Get
                Return Me.itemidField
            End Get
            Set(ByVal value As itemid)
                Me.itemidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property itemdesc() As itemdesc
            Get
                Return Me.itemdescField
            End Get
            Set(ByVal value As itemdesc)
                Me.itemdescField = value
            End Set
        End Property

        '''<remarks/>
        Public Property taxable() As taxable
            Get
                Return Me.taxableField
            End Get
            Set(ByVal value As taxable)
                Me.taxableField = value
            End Set
        End Property

        '''<remarks/>
        Public Property warehouseid() As warehouseid
            Get
                Return Me.warehouseidField
            End Get
            Set(ByVal value As warehouseid)
                Me.warehouseidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property quantity() As quantity
            Get
                Return Me.quantityField
            End Get
            Set(ByVal value As quantity)
                Me.quantityField = value
            End Set
        End Property

        '''<remarks/>
        Public Property unit() As unit
            Get
                Return Me.unitField
            End Get
            Set(ByVal value As unit)
                Me.unitField = value
            End Set
        End Property

        '''<remarks/>
        Public Property price() As price
            Get
                Return Me.priceField
            End Get
            Set(ByVal value As price)
                Me.priceField = value
            End Set
        End Property

        '''<remarks/>
        Public Property locationid() As locationid
            Get
                Return Me.locationidField
            End Get
            Set(ByVal value As locationid)
                Me.locationidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property departmentid() As departmentid
            Get
                Return Me.departmentidField
            End Get
            Set(ByVal value As departmentid)
                Me.departmentidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property memo() As memo
            Get
                Return Me.memoField
            End Get
            Set(ByVal value As memo)
                Me.memoField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("itemdetail", IsNullable:=False)> _
        Public Property itemdetails() As itemdetail()
            Get
                Return Me.itemdetailsField
            End Get
            Set(ByVal value() As itemdetail)
                Me.itemdetailsField = value
            End Set
        End Property

        '''<remarks/>
        Public Property form1099() As form1099
            Get
                Return Me.form1099Field
            End Get
            Set(ByVal value As form1099)
                Me.form1099Field = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)> _
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set(ByVal value() As customfield)
                Me.customfieldsField = value
            End Set
        End Property

        '''<remarks/>
        Public Property projectid() As projectid
            Get
                Return Me.projectidField
            End Get
            Set(ByVal value As projectid)
                Me.projectidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property customerid() As customerid
            Get
                Return Me.customeridField
            End Get
            Set(ByVal value As customerid)
                Me.customeridField = value
            End Set
        End Property

        '''<remarks/>
        Public Property vendorid() As vendorid
            Get
                Return Me.vendoridField
            End Get
            Set(ByVal value As vendorid)
                Me.vendoridField = value
            End Set
        End Property

        '''<remarks/>
        Public Property employeeid() As employeeid
            Get
                Return Me.employeeidField
            End Get
            Set(ByVal value As employeeid)
                Me.employeeidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property classid() As classid
            Get
                Return Me.classidField
            End Get
            Set(ByVal value As classid)
                Me.classidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property billable() As billable
            Get
                Return Me.billableField
            End Get
            Set(ByVal value As billable)
                Me.billableField = value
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
    Partial Public Class sotransitem

        Private bundlenumberField As bundlenumber

        Private itemidField As itemid

        Private itemdescField As itemdesc

        Private taxableField As taxable

        Private warehouseidField As warehouseid

        Private quantityField As quantity

        Private unitField As unit

        Private priceField As price

        Private discsurchargememoField As discsurchargememo

        Private locationidField As locationid

        Private departmentidField As departmentid

        Private memoField As memo

        Private itemdetailsField() As itemdetail

        Private customfieldsField() As customfield

        Private revrectemplateField As revrectemplate

        Private revrecstartdateField As revrecstartdate

        Private revrecenddateField As revrecenddate

        Private renewalmacroField As renewalmacro

        Private projectidField As projectid

        Private customeridField As customerid

        Private vendoridField As vendorid

        Private employeeidField As employeeid

        Private classidField As classid

        Private fulfillmentstatusField As fulfillmentstatus

        '''<remarks/>
        Public Property bundlenumber() As bundlenumber
            Get
                Return Me.bundlenumberField
            End Get
            Set(ByVal value As bundlenumber)
                Me.bundlenumberField = value
            End Set
        End Property

        '''<remarks/>
        Public Property itemid() As itemid
            Get
                Return Me.itemidField
            End Get
            Set(ByVal value As itemid)
                Me.itemidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property itemdesc() As itemdesc
            Get
                Return Me.itemdescField
            End Get
            Set(ByVal value As itemdesc)
                Me.itemdescField = value
            End Set
        End Property

        '''<remarks/>
        Public Property taxable() As taxable
            Get
                Return Me.taxableField
            End Get
            Set(ByVal value As taxable)
                Me.taxableField = value
            End Set
        End Property

        '''<remarks/>
        Public Property warehouseid() As warehouseid
            Get
                Return Me.warehouseidField
            End Get
            Set(ByVal value As warehouseid)
                Me.warehouseidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property quantity() As quantity
            Get
                Return Me.quantityField
            End Get
            Set(ByVal value As quantity)
                Me.quantityField = value
            End Set
        End Property

        '''<remarks/>
        Public Property unit() As unit
            Get
                Return Me.unitField
            End Get
            Set(ByVal value As unit)
                Me.unitField = value
            End Set
        End Property

        '''<remarks/>
        Public Property price() As price
            Get
                Return Me.priceField
            End Get
            Set(ByVal value As price)
                Me.priceField = value
            End Set
        End Property

        '''<remarks/>
        Public Property discsurchargememo() As discsurchargememo
            Get
                Return Me.discsurchargememoField
            End Get
            Set(ByVal value As discsurchargememo)
                Me.discsurchargememoField = value
            End Set
        End Property

        '''<remarks/>
        Public Property locationid() As locationid
            Get
                Return Me.locationidField
            End Get
            Set(ByVal value As locationid)
                Me.locationidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property departmentid() As departmentid
            Get
                Return Me.departmentidField
            End Get
            Set(ByVal value As departmentid)
                Me.departmentidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property memo() As memo
            Get
                Return Me.memoField
            End Get
            Set(ByVal value As memo)
                Me.memoField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("itemdetail", IsNullable:=False)> _
        Public Property itemdetails() As itemdetail()
            Get
                Return Me.itemdetailsField
            End Get
            Set(ByVal value() As itemdetail)
                Me.itemdetailsField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=False)> _
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set(ByVal value() As customfield)
                Me.customfieldsField = value
            End Set
        End Property

        '''<remarks/>
        Public Property revrectemplate() As revrectemplate
            Get
                Return Me.revrectemplateField
            End Get
            Set(ByVal value As revrectemplate)
                Me.revrectemplateField = value
            End Set
        End Property

        '''<remarks/>
        Public Property revrecstartdate() As revrecstartdate
            Get
                Return Me.revrecstartdateField
            End Get
            Set(ByVal value As revrecstartdate)
                Me.revrecstartdateField = value
            End Set
        End Property

        '''<remarks/>
        Public Property revrecenddate() As revrecenddate
            Get
                Return Me.revrecenddateField
            End Get
            Set(ByVal value As revrecenddate)
                Me.revrecenddateField = value
            End Set
        End Property

        '''<remarks/>
        Public Property renewalmacro() As renewalmacro
            Get
                Return Me.renewalmacroField
            End Get
            Set(ByVal value As renewalmacro)
                Me.renewalmacroField = value
            End Set
        End Property

        '''<remarks/>
        Public Property projectid() As projectid
            Get
                Return Me.projectidField
            End Get
            Set(ByVal value As projectid)
                Me.projectidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property customerid() As customerid
            Get
                Return Me.customeridField
            End Get
            Set(ByVal value As customerid)
                Me.customeridField = value
            End Set
        End Property

        '''<remarks/>
        Public Property vendorid() As vendorid
            Get
                Return Me.vendoridField
            End Get
            Set(ByVal value As vendorid)
                Me.vendoridField = value
            End Set
        End Property

        '''<remarks/>
        Public Property employeeid() As employeeid
            Get
                Return Me.employeeidField
            End Get
            Set(ByVal value As employeeid)
                Me.employeeidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property classid() As classid
            Get
                Return Me.classidField
            End Get
            Set(ByVal value As classid)
                Me.classidField = value
            End Set
        End Property

        '''<remarks/>
        Public Property fulfillmentstatus() As fulfillmentstatus
            Get
                Return Me.fulfillmentstatusField
            End Get
            Set(ByVal value As fulfillmentstatus)
                Me.fulfillmentstatusField = value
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
    Partial Public Class fulfillmentstatus

        Private itemsField() As Object

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("deferralstatus", GetType(deferralstatus)), _
         System.Xml.Serialization.XmlElementAttribute("deliverydate", GetType(deliverydate)), _
         System.Xml.Serialization.XmlElementAttribute("deliverystatus", GetType(deliverystatus)), _
         System.Xml.Serialization.XmlElementAttribute("kitstatus", GetType(kitstatus))> _
        Public Property Items() As Object()
            Get
                Return Me.itemsField
            End Get
            Set(ByVal value() As Object)
                Me.itemsField = value
            End Set
        End Property
    End Class

End Namespace
