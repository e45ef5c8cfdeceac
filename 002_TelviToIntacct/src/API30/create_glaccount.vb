' Carries the values of a create_glaccount XML element for XmlSerializer: twenty-one child
' elements and one attribute. Reference values left as Nothing are skipped. The customfields array
' is written inside a wrapper element. The ignoreduplicates property becomes an attribute on the
' root that is left out while it holds its default. The field initializer and the DefaultValue
' attribute must name the same member; if they differed, every new instance would write the
' attribute without a caller asking for it.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace API30

''' <summary>
''' Becomes a create_glaccount element with no namespace only when serialized as the top-level
''' object; when nested under another type, the enclosing member's own XML attributes decide the
''' element name.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class create_glaccount
    
    ''' <summary>
    ''' Child elements follow property declaration order, from glaccountno first to mrccode last;
    ''' moving a property moves its element in the written XML.
    ''' </summary>
    Private glaccountnoField As glaccountno
    
    Private titleField As title
    
    Private normalbalanceField As normalbalance
    
    Private accounttypeField As accounttype
    
    Private closingtypeField As closingtype
    
    Private closingaccountnoField As closingaccountno
    
    Private statusField As status
    
    ''' <summary>
    ''' The members from requiredept through requireclass are separate objects, each written as its
    ''' own element only when assigned, in this fixed order.
    ''' </summary>
    Private requiredeptField As requiredept
    
    Private requirelocField As requireloc
    
    Private requireprojectField As requireproject
    
    Private requirecustomerField As requirecustomer
    
    Private requirevendorField As requirevendor
    
    Private requireitemField As requireitem
    
    Private requireemployeeField As requireemployee
    
    Private requireclassField As requireclass
    
    Private taxableField As taxable
    
    Private externalidField As externalid
    
    ''' <summary>
    ''' While this stays Nothing, no customfields wrapper element is written at all.
    ''' </summary>
    Private customfieldsField() As customfield
    
    Private categoryField As category
    
    Private taxcodeField As taxcode
    
    Private mrccodeField As mrccode
    
    ''' <summary>
    ''' Starts at the member that the DefaultValue attribute on ignoreduplicates names, so a fresh
    ''' instance writes no ignoreduplicates attribute.
    ''' </summary>
    Private ignoreduplicatesField As create_glaccountIgnoreduplicates = create_glaccountIgnoreduplicates.false
    
    Public Property glaccountno() As glaccountno
        Get
            Return Me.glaccountnoField
        End Get
        Set
            Me.glaccountnoField = value
        End Set
    End Property
    
    Public Property title() As title
        Get
            Return Me.titleField
        End Get
        Set
            Me.titleField = value
        End Set
    End Property
    
    Public Property normalbalance() As normalbalance
        Get
            Return Me.normalbalanceField
        End Get
        Set
            Me.normalbalanceField = value
        End Set
    End Property
    
    Public Property accounttype() As accounttype
        Get
            Return Me.accounttypeField
        End Get
        Set
            Me.accounttypeField = value
        End Set
    End Property
    
    Public Property closingtype() As closingtype
        Get
            Return Me.closingtypeField
        End Get
        Set
            Me.closingtypeField = value
        End Set
    End Property
    
    Public Property closingaccountno() As closingaccountno
        Get
            Return Me.closingaccountnoField
        End Get
        Set
            Me.closingaccountnoField = value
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
    
    Public Property requiredept() As requiredept
        Get
            Return Me.requiredeptField
        End Get
        Set
            Me.requiredeptField = value
        End Set
    End Property
    
    Public Property requireloc() As requireloc
        Get
            Return Me.requirelocField
        End Get
        Set
            Me.requirelocField = value
        End Set
    End Property
    
    Public Property requireproject() As requireproject
        Get
            Return Me.requireprojectField
        End Get
        Set
            Me.requireprojectField = value
        End Set
    End Property
    
    Public Property requirecustomer() As requirecustomer
        Get
            Return Me.requirecustomerField
        End Get
        Set
            Me.requirecustomerField = value
        End Set
    End Property
    
    Public Property requirevendor() As requirevendor
        Get
            Return Me.requirevendorField
        End Get
        Set
            Me.requirevendorField = value
        End Set
    End Property
    
    Public Property requireitem() As requireitem
        Get
            Return Me.requireitemField
        End Get
        Set
            Me.requireitemField = value
        End Set
    End Property
    
    Public Property requireemployee() As requireemployee
        Get
            Return Me.requireemployeeField
        End Get
        Set
            Me.requireemployeeField = value
        End Set
    End Property
    
    Public Property requireclass() As requireclass
        Get
            Return Me.requireclassField
        End Get
        Set
            Me.requireclassField = value
        End Set
    End Property
    
    Public Property taxable() As taxable
        Get
            Return Me.taxableField
        End Get
        Set
            Me.taxableField = value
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
    ''' Each array entry is written as a customfield element inside a customfields wrapper. For
    ''' example, two customfield objects give
    ''' &lt;customfields&gt;&lt;customfield&gt;…&lt;/customfield&gt;&lt;customfield&gt;…&lt;/customfield&gt;&lt;/customfields&gt;.
    ''' An empty array writes an empty &lt;customfields /&gt; wrapper. Because IsNullable is false,
    ''' Nothing slots in the array are not written.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
    Public Property customfields() As customfield()
        Get
            Return Me.customfieldsField
        End Get
        Set
            Me.customfieldsField = value
        End Set
    End Property
    
    Public Property category() As category
        Get
            Return Me.categoryField
        End Get
        Set
            Me.categoryField = value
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
    
    Public Property mrccode() As mrccode
        Get
            Return Me.mrccodeField
        End Get
        Set
            Me.mrccodeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Serialized as an attribute on the create_glaccount element, not as a child. DefaultValue
    ''' makes the serializer omit it while it equals false. Any other enumeration member is written
    ''' with that member's name as the attribute text. When reading, a missing attribute leaves the
    ''' initializer's false in place.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(create_glaccountIgnoreduplicates.false)>  _
    Public Property ignoreduplicates() As create_glaccountIgnoreduplicates
        Get
            Return Me.ignoreduplicatesField
        End Get
        Set
            Me.ignoreduplicatesField = value
        End Set
    End Property
End Class

End Namespace
