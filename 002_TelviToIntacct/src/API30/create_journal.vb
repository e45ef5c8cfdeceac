' Holds the values of a create_journal element for XmlSerializer. The child elements are symbol,
' title, status, externalid and bookkey, in that order, and ignoreduplicates is an attribute on
' the root element. Unassigned child values are omitted.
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
Public Class create_journal
    
    Private symbolField As symbol
    
    Private titleField As title
    
    Private statusField As status
    
    Private externalidField As externalid
    
    Private bookkeyField As bookkey
    
    ''' <summary>
    ''' Starts at the same member that the DefaultValue attribute names, so the attribute stays out
    ''' of the XML until a caller sets a different value.
    ''' </summary>
    Private ignoreduplicatesField As create_journalIgnoreduplicates = create_journalIgnoreduplicates.false
    
    Public Property symbol() As symbol
        Get
            Return Me.symbolField
        End Get
        Set
            Me.symbolField = value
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
    
    Public Property status() As status
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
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
    
    Public Property bookkey() As bookkey
        Get
            Return Me.bookkeyField
        End Get
        Set
            Me.bookkeyField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written as an attribute, e.g. &lt;create_journal ignoreduplicates="…"&gt;, and only when the
    ''' value differs from false; reading XML without the attribute keeps false.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(create_journalIgnoreduplicates.false)>  _
    Public Property ignoreduplicates() As create_journalIgnoreduplicates
        Get
            Return Me.ignoreduplicatesField
        End Get
        Set
            Me.ignoreduplicatesField = value
        End Set
    End Property
End Class

End Namespace
