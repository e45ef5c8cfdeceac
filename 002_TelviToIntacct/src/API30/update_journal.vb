' Holds the values of an update_journal element for XmlSerializer: title and status as child
' elements, symbol as a string attribute, and externalkey as an enum attribute left out while
' false.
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
Public Class update_journal
    
    Private titleField As title
    
    Private statusField As status
    
    ''' <summary>
    ''' A String written as the symbol attribute of the root element; Nothing omits it.
    ''' </summary>
    Private symbolField As String
    
    Private externalkeyField As update_journalExternalkey = update_journalExternalkey.false
    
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
    ''' The DefaultValue attribute and the field initializer both name false, so a new instance
    ''' writes no externalkey attribute, and XML read without one keeps false.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(update_journalExternalkey.false)>  _
    Public Property externalkey() As update_journalExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set
            Me.externalkeyField = value
        End Set
    End Property
End Class

End Namespace
