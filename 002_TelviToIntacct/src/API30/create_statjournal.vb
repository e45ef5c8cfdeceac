' Holds the values of a create_statjournal element for XmlSerializer: symbol, title, status and
' bookkey as child elements in that order, and ignoreduplicates as a root attribute that appears
' only when it differs from false.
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
Public Class create_statjournal
    
    Private symbolField As symbol
    
    Private titleField As title
    
    Private statusField As status
    
    Private bookkeyField As bookkey
    
    ''' <summary>
    ''' Initialized to the member named in the DefaultValue attribute below, so a new instance
    ''' writes no ignoreduplicates attribute.
    ''' </summary>
    Private ignoreduplicatesField As create_statjournalIgnoreduplicates = create_statjournalIgnoreduplicates.false
    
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
    
    Public Property bookkey() As bookkey
        Get
            Return Me.bookkeyField
        End Get
        Set
            Me.bookkeyField = value
        End Set
    End Property
    
    ''' <summary>
    ''' When reading, an absent attribute leaves the initialized false. A present one must match a
    ''' member name of create_statjournalIgnoreduplicates, or the serializer throws
    ''' InvalidOperationException.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(create_statjournalIgnoreduplicates.false)>  _
    Public Property ignoreduplicates() As create_statjournalIgnoreduplicates
        Get
            Return Me.ignoreduplicatesField
        End Get
        Set
            Me.ignoreduplicatesField = value
        End Set
    End Property
End Class

End Namespace
