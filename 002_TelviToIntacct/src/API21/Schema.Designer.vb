Namespace API21
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class priceentry
    
    Private startdateField As startdate
    
    Private enddateField As enddate
    
    Private valueField As String
    
    Private memoField As String
    
    '''<remarks/>
    Public Property startdate() As startdate
        Get
            Return Me.startdateField
        End Get
        Set
            Me.startdateField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property enddate() As enddate
        Get
            Return Me.enddateField
        End Get
        Set
            Me.enddateField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property value() As String
        Get
            Return Me.valueField
        End Get
        Set
            Me.valueField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property memo() As String
        Get
            Return Me.memoField
        End Get
        Set
            Me.memoField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class update_vsoeitempricelist
    
    Private percentbaseField() As String
    
    Private percentofField As String
    
    Private statusField As String
    
    Private priceentriesField() As priceentry
    
    Private keyField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("category", IsNullable:=false)>  _
    Public Property percentbase() As String()
        Get
            Return Me.percentbaseField
        End Get
        Set
            Me.percentbaseField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property percentof() As String
        Get
            Return Me.percentofField
        End Get
        Set
            Me.percentofField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property status() As String
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("priceentry", IsNullable:=false)>  _
    Public Property priceentries() As priceentry()
        Get
            Return Me.priceentriesField
        End Get
        Set
            Me.priceentriesField = value
        End Set
    End Property
    
    '''<remarks/>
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

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class delete_vsoeitempricelist
    
    Private keyField As String
    
    '''<remarks/>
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

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class create_taxdetail
    
    Private detailidField As String
    
    Private descriptionField As String
    
    Private taxtypeField As String
    
    Private valueField As String
    
    Private mintaxableField As String
    
    Private maxtaxableField As String
    
    Private includeField As String
    
    Private mintaxField As String
    
    Private maxtaxField As String
    
    Private glaccountnoField As String
    
    Private accountlabelField As String
    
    Private taxauthorityField As String
    
    Private statusField As String
    
    '''<remarks/>
    Public Property detailid() As String
        Get
            Return Me.detailidField
        End Get
        Set
            Me.detailidField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property description() As String
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property taxtype() As String
        Get
            Return Me.taxtypeField
        End Get
        Set
            Me.taxtypeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property value() As String
        Get
            Return Me.valueField
        End Get
        Set
            Me.valueField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property mintaxable() As String
        Get
            Return Me.mintaxableField
        End Get
        Set
            Me.mintaxableField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property maxtaxable() As String
        Get
            Return Me.maxtaxableField
        End Get
        Set
            Me.maxtaxableField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property include() As String
        Get
            Return Me.includeField
        End Get
        Set
            Me.includeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property mintax() As String
        Get
            Return Me.mintaxField
        End Get
        Set
            Me.mintaxField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property maxtax() As String
        Get
            Return Me.maxtaxField
        End Get
        Set
            Me.maxtaxField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property glaccountno() As String
        Get
            Return Me.glaccountnoField
        End Get
        Set
            Me.glaccountnoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property accountlabel() As String
        Get
            Return Me.accountlabelField
        End Get
        Set
            Me.accountlabelField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property taxauthority() As String
        Get
            Return Me.taxauthorityField
        End Get
        Set
            Me.taxauthorityField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property status() As String
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class update_taxdetail
    
    Private descriptionField As String
    
    Private taxtypeField As String
    
    Private valueField As String
    
    Private mintaxableField As String
    
    Private maxtaxableField As String
    
    Private includeField As String
    
    Private mintaxField As String
    
    Private maxtaxField As String
    
    Private glaccountnoField As String
    
    Private accountlabelField As String
    
    Private taxauthorityField As String
    
    Private statusField As String
    
    Private detailidField As String
    
    Private set_nullsField As update_taxdetailSet_nulls = update_taxdetailSet_nulls.[false]
    
    '''<remarks/>
    Public Property description() As String
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property taxtype() As String
        Get
            Return Me.taxtypeField
        End Get
        Set
            Me.taxtypeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property value() As String
        Get
            Return Me.valueField
        End Get
        Set
            Me.valueField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property mintaxable() As String
        Get
            Return Me.mintaxableField
        End Get
        Set
            Me.mintaxableField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property maxtaxable() As String
        Get
            Return Me.maxtaxableField
        End Get
        Set
            Me.maxtaxableField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property include() As String
        Get
            Return Me.includeField
        End Get
        Set
            Me.includeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property mintax() As String
        Get
            Return Me.mintaxField
        End Get
        Set
            Me.mintaxField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property maxtax() As String
        Get
            Return Me.maxtaxField
        End Get
        Set
            Me.maxtaxField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property glaccountno() As String
        Get
            Return Me.glaccountnoField
        End Get
        Set
            Me.glaccountnoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property accountlabel() As String
        Get
            Return Me.accountlabelField
        End Get
        Set
            Me.accountlabelField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property taxauthority() As String
        Get
            Return Me.taxauthorityField
        End Get
        Set
            Me.taxauthorityField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property status() As String
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property detailid() As String
        Get
            Return Me.detailidField
        End Get
        Set
            Me.detailidField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(update_taxdetailSet_nulls.[false])>  _
    Public Property set_nulls() As update_taxdetailSet_nulls
        Get
            Return Me.set_nullsField
        End Get
        Set
            Me.set_nullsField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class delete_taxdetail
    
    Private detailidField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property detailid() As String
        Get
            Return Me.detailidField
        End Get
        Set
            Me.detailidField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class create_taxschedule
    
    Private scheduleidField As String
    
    Private descriptionField As String
    
    Private taxtypeField As String
    
    Private statusField As String
    
    '''<remarks/>
    Public Property scheduleid() As String
        Get
            Return Me.scheduleidField
        End Get
        Set
            Me.scheduleidField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property description() As String
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property taxtype() As String
        Get
            Return Me.taxtypeField
        End Get
        Set
            Me.taxtypeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property status() As String
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class update_taxschedule
    
    Private descriptionField As String
    
    Private taxtypeField As String
    
    Private statusField As String
    
    Private scheduleidField As String
    
    '''<remarks/>
    Public Property description() As String
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property taxtype() As String
        Get
            Return Me.taxtypeField
        End Get
        Set
            Me.taxtypeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property status() As String
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property scheduleid() As String
        Get
            Return Me.scheduleidField
        End Get
        Set
            Me.scheduleidField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class delete_taxschedule
    
    Private scheduleidField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property scheduleid() As String
        Get
            Return Me.scheduleidField
        End Get
        Set
            Me.scheduleidField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class create_taxscheduledetail
    
    Private scheduleidField As String
    
    Private detailidField As String
    
    '''<remarks/>
    Public Property scheduleid() As String
        Get
            Return Me.scheduleidField
        End Get
        Set
            Me.scheduleidField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property detailid() As String
        Get
            Return Me.detailidField
        End Get
        Set
            Me.detailidField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class delete_taxscheduledetail
    
    Private recordnoField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property recordno() As String
        Get
            Return Me.recordnoField
        End Get
        Set
            Me.recordnoField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class create_contacttaxgroup
    
    Private nameField As String
    
    '''<remarks/>
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class delete_contacttaxgroup
    
    Private nameField As String
    
    '''<remarks/>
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

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class create_itemtaxgroup
    
    Private nameField As String
    
    '''<remarks/>
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class delete_itemtaxgroup
    
    Private nameField As String
    
    '''<remarks/>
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

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class create_taxschedulemap
    
    Private documenttypeField As String
    
    Private itemField As String
    
    Private itemElementNameField As ItemChoiceType10
    
    Private taxgroupField As String
    
    Private scheduleidField As String
    
    Private moduleField As String
    
    '''<remarks/>
    Public Property documenttype() As String
        Get
            Return Me.documenttypeField
        End Get
        Set
            Me.documenttypeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("accountgroup", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("itemtaxgroup", GetType(String)),  _
     System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>  _
    Public Property Item() As String
        Get
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ItemElementName() As ItemChoiceType10
        Get
            Return Me.itemElementNameField
        End Get
        Set
            Me.itemElementNameField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property taxgroup() As String
        Get
            Return Me.taxgroupField
        End Get
        Set
            Me.taxgroupField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property scheduleid() As String
        Get
            Return Me.scheduleidField
        End Get
        Set
            Me.scheduleidField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property [module]() As String
        Get
            Return Me.moduleField
        End Get
        Set
            Me.moduleField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class delete_taxschedulemap
    
    Private recordnoField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property recordno() As String
        Get
            Return Me.recordnoField
        End Get
        Set
            Me.recordnoField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class hold_revrecschedule
    
    Private recordnoField As String
    
    Private categoryField As String
    
    Private memoField As String
    
    '''<remarks/>
    Public Property recordno() As String
        Get
            Return Me.recordnoField
        End Get
        Set
            Me.recordnoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property category() As String
        Get
            Return Me.categoryField
        End Get
        Set
            Me.categoryField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property memo() As String
        Get
            Return Me.memoField
        End Get
        Set
            Me.memoField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class resume_revrecschedule
    
    Private recordnoField As String
    
    Private adjustpostingdayField As String
    
    Private memoField As String
    
    '''<remarks/>
    Public Property recordno() As String
        Get
            Return Me.recordnoField
        End Get
        Set
            Me.recordnoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property adjustpostingday() As String
        Get
            Return Me.adjustpostingdayField
        End Get
        Set
            Me.adjustpostingdayField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property memo() As String
        Get
            Return Me.memoField
        End Get
        Set
            Me.memoField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class terminate_revrecschedule
    
    Private recordnoField As String
    
    Private categoryField As String
    
    Private memoField As String
    
    '''<remarks/>
    Public Property recordno() As String
        Get
            Return Me.recordnoField
        End Get
        Set
            Me.recordnoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property category() As String
        Get
            Return Me.categoryField
        End Get
        Set
            Me.categoryField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property memo() As String
        Get
            Return Me.memoField
        End Get
        Set
            Me.memoField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class update_revrecschedule
    
    Private recordnoField As String
    
    Private memoField As String
    
    Private revrecentriesField() As revrecentry
    
    '''<remarks/>
    Public Property recordno() As String
        Get
            Return Me.recordnoField
        End Get
        Set
            Me.recordnoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property memo() As String
        Get
            Return Me.memoField
        End Get
        Set
            Me.memoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("revrecentry", IsNullable:=false)>  _
    Public Property revrecentries() As revrecentry()
        Get
            Return Me.revrecentriesField
        End Get
        Set
            Me.revrecentriesField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class revrecentry
    
    Private recordnoField As String
    
    Private postingdateField As postingdate
    
    Private accountnoField As String
    
    Private trx_amountField As String
    
    Private cumpercentField As String
    
    Private descriptionField As String
    
    '''<remarks/>
    Public Property recordno() As String
        Get
            Return Me.recordnoField
        End Get
        Set
            Me.recordnoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property postingdate() As postingdate
        Get
            Return Me.postingdateField
        End Get
        Set
            Me.postingdateField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property accountno() As String
        Get
            Return Me.accountnoField
        End Get
        Set
            Me.accountnoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property trx_amount() As String
        Get
            Return Me.trx_amountField
        End Get
        Set
            Me.trx_amountField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property cumpercent() As String
        Get
            Return Me.cumpercentField
        End Get
        Set
            Me.cumpercentField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property description() As String
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class create_revrecscheduleentry
    
    Private recordnoField As String
    
    Private memoField As String
    
    Private revrecentryField As revrecentry
    
    '''<remarks/>
    Public Property recordno() As String
        Get
            Return Me.recordnoField
        End Get
        Set
            Me.recordnoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property memo() As String
        Get
            Return Me.memoField
        End Get
        Set
            Me.memoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property revrecentry() As revrecentry
        Get
            Return Me.revrecentryField
        End Get
        Set
            Me.revrecentryField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class post_revrecscheduleentry
    
    Private recordnoField As String
    
    Private postcurrencygainandlossField As String
    
    Private exchratetypeField As String
    
    '''<remarks/>
    Public Property recordno() As String
        Get
            Return Me.recordnoField
        End Get
        Set
            Me.recordnoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property postcurrencygainandloss() As String
        Get
            Return Me.postcurrencygainandlossField
        End Get
        Set
            Me.postcurrencygainandlossField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property exchratetype() As String
        Get
            Return Me.exchratetypeField
        End Get
        Set
            Me.exchratetypeField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class unpost_revrecscheduleentry
    
    Private recordnoField As String
    
    Private memoField As String
    
    '''<remarks/>
    Public Property recordno() As String
        Get
            Return Me.recordnoField
        End Get
        Set
            Me.recordnoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property memo() As String
        Get
            Return Me.memoField
        End Get
        Set
            Me.memoField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class reallocate_revrecschedule
    
    Private recordnoField As String
    
    Private revrecstartdateField As revrecstartdate
    
    Private revrecenddateField As revrecenddate
    
    '''<remarks/>
    Public Property recordno() As String
        Get
            Return Me.recordnoField
        End Get
        Set
            Me.recordnoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property revrecstartdate() As revrecstartdate
        Get
            Return Me.revrecstartdateField
        End Get
        Set
            Me.revrecstartdateField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property revrecenddate() As revrecenddate
        Get
            Return Me.revrecenddateField
        End Get
        Set
            Me.revrecenddateField = value
        End Set
    End Property
End Class

End Namespace
