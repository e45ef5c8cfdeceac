' Holds the values of an update_class element for XmlSerializer. The optional child elements are
' classid, name, description, parentid and status, written in that order. The key, set_nulls and
' externalkey values become attributes on the root.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace API30

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class update_class
    
    Private classidField As classid
    
    Private nameField As name
    
    Private descriptionField As description
    
    Private parentidField As parentid
    
    Private statusField As status
    
    ''' <summary>
    ''' Written as the key attribute whenever it is not Nothing.
    ''' </summary>
    Private keyField As String
    
    ''' <summary>
    ''' Both enum fields start at the member named in their DefaultValue attributes, so neither
    ''' attribute appears in the XML until a caller changes it.
    ''' </summary>
    Private set_nullsField As update_classSet_nulls = update_classSet_nulls.false
    
    Private externalkeyField As update_classExternalkey = update_classExternalkey.false
    
    Public Property classid() As classid
        Get
            Return Me.classidField
        End Get
        Set
            Me.classidField = value
        End Set
    End Property
    
    Public Property name() As name
        Get
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
        End Set
    End Property
    
    Public Property description() As description
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property
    
    Public Property parentid() As parentid
        Get
            Return Me.parentidField
        End Get
        Set
            Me.parentidField = value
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
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property key() As String
        Get
            Return Me.keyField
        End Get
        Set
            Me.keyField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Left out while false; any other value is written using its enum member name. On reading, a
    ''' missing attribute keeps false.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(update_classSet_nulls.false)>  _
    Public Property set_nulls() As update_classSet_nulls
        Get
            Return Me.set_nullsField
        End Get
        Set
            Me.set_nullsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Compared only with its own default, independently of set_nulls, so setting one of the two
    ''' attributes never causes the other to be written.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(update_classExternalkey.false)>  _
    Public Property externalkey() As update_classExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set
            Me.externalkeyField = value
        End Set
    End Property
End Class

End Namespace
