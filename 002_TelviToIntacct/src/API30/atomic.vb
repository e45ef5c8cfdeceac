' Classes that XmlSerializer maps to and from XML elements with no namespace: contactinfo wraps a
' single child that is either a contact or a contactname, and visibility carries a visibility type
' plus restricted location and department lists. Each property only stores and returns its backing
' field.
Imports System.Xml.Serialization

Namespace API30
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class contactinfo
    
    Private itemField As Object
    
    ''' <summary>
    ''' The child element's name comes from the runtime type of the stored object: a contact is
    ''' written as &lt;contact&gt;, a contactname as &lt;contactname&gt;. Objects of other types
    ''' cannot be serialized.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("contact", GetType(contact)),  _
     System.Xml.Serialization.XmlElementAttribute("contactname", GetType(contactname))>  _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class visibility
    
    Private visibility_typeField As visibility_type
    
    Private restricted_locsField()() As locationid
    
    Private restricted_deptsField()() As departmentid
    
    Public Property visibility_type() As visibility_type
        Get
            Return Me.visibility_typeField
        End Get
        Set
            Me.visibility_typeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The jagged array is written inside a &lt;restricted_locs&gt; wrapper, and each inner array
    ''' becomes one &lt;locationid&gt; element.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("locationid", GetType(locationid()), IsNullable:=false)>  _
    Public Property restricted_locs() As locationid()()
        Get
            Return Me.restricted_locsField
        End Get
        Set
            Me.restricted_locsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Serialized like restricted_locs: each inner departmentid array becomes one
    ''' &lt;departmentid&gt; element inside &lt;restricted_depts&gt;.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("departmentid", GetType(departmentid()), IsNullable:=false)>  _
    Public Property restricted_depts() As departmentid()()
        Get
            Return Me.restricted_deptsField
        End Get
        Set
            Me.restricted_deptsField = value
        End Set
    End Property
End Class
End Namespace
