' Holds the values of a delete_journal element for XmlSerializer: title and status as child
' elements, and symbol and externalkey as attributes on the root.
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
Public Class delete_journal
    
    Private titleField As title
    
    Private statusField As status
    
    ''' <summary>
    ''' A plain String serialized as the symbol attribute. Unlike title and status it has no element
    ''' type of its own, and Nothing omits it.
    ''' </summary>
    Private symbolField As String
    
    Private externalkeyField As delete_journalExternalkey = delete_journalExternalkey.false
    
    Public Property title() As title
        Get
            Return Me.titleField
        End Get
        Set
            Me.titleField = value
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
    Public Property symbol() As String
        Get
            Return Me.symbolField
        End Get
        Set
            Me.symbolField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Omitted while false because of DefaultValue; any other member is written as an externalkey
    ''' attribute whose text is that member's name.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(delete_journalExternalkey.false)>  _
    Public Property externalkey() As delete_journalExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set
            Me.externalkeyField = value
        End Set
    End Property
End Class

End Namespace
