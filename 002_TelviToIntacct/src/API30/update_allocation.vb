' Holds the values of an update_allocation element for XmlSerializer. It writes optional child
' elements from description through supdocid, then a wrapped list that mixes entry and updateentry
' elements, and a key attribute on the root. Unassigned members produce nothing, so only the
' values a caller sets appear in the XML.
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
Public Class update_allocation
    
    Private descriptionField As description
    
    Private statusField As status
    
    Private allocatebyField As allocateby
    
    Private allocatetoField As allocateto
    
    Private docnumberField As docnumber
    
    Private supdocidField As supdocid
    
    ''' <summary>
    ''' An Object array, so entry and updateentry items can be mixed in one ordered list.
    ''' </summary>
    Private updateallocationentryField() As Object
    
    Private keyField As String
    
    Public Property description() As description
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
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
    
    Public Property allocateby() As allocateby
        Get
            Return Me.allocatebyField
        End Get
        Set
            Me.allocatebyField = value
        End Set
    End Property
    
    Public Property allocateto() As allocateto
        Get
            Return Me.allocatetoField
        End Get
        Set
            Me.allocatetoField = value
        End Set
    End Property
    
    Public Property docnumber() As docnumber
        Get
            Return Me.docnumberField
        End Get
        Set
            Me.docnumberField = value
        End Set
    End Property
    
    Public Property supdocid() As supdocid
        Get
            Return Me.supdocidField
        End Get
        Set
            Me.supdocidField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written inside an updateallocationentry wrapper, with each item's element name taken from
    ''' its runtime type. For example, entry, updateentry, entry gives &lt;entry&gt;,
    ''' &lt;updateentry&gt;, &lt;entry&gt; in that order. Items of any other type make serialization
    ''' throw, and Nothing slots are skipped.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("entry", GetType(entry), IsNullable:=false),  _
     System.Xml.Serialization.XmlArrayItemAttribute("updateentry", GetType(updateentry), IsNullable:=false)>  _
    Public Property updateallocationentry() As Object()
        Get
            Return Me.updateallocationentryField
        End Get
        Set
            Me.updateallocationentryField = value
        End Set
    End Property
    
    ''' <summary>
    ''' An attribute on the root element rather than a child; Nothing leaves it out.
    ''' </summary>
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

End Namespace
