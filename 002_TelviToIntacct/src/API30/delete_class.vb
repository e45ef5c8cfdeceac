' Holds the key and externalkey attributes of a delete_class element for XmlSerializer; the
' element itself has no children.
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
Public Class delete_class
    
    Private keyField As String
    
    ''' <summary>
    ''' Starts at the DefaultValue member, so externalkey is written only after a caller changes it,
    ''' while key is written whenever it is not Nothing.
    ''' </summary>
    Private externalkeyField As delete_classExternalkey = delete_classExternalkey.false
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property key() As String
        Get
            Return Me.keyField
        End Get
        Set
            Me.keyField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(delete_classExternalkey.false)>  _
    Public Property externalkey() As delete_classExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set
            Me.externalkeyField = value
        End Set
    End Property
End Class

End Namespace
