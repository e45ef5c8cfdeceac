' Holds the values of a create_gltransaction element for XmlSerializer. The single children
' journalid, datecreated, description and referenceno come first, then an optional customfields
' wrapper, then one gltransactionentries child, all in that order. Properties left as Nothing
' produce no element, and no code here checks values or requires entries.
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
Public Class create_gltransaction
    
    Private journalidField As journalid
    
    Private datecreatedField As datecreated
    
    Private descriptionField As description
    
    Private referencenoField As referenceno
    
    Private customfieldsField() As customfield
    
    Private gltransactionentriesField As gltransactionentries
    
    Public Property journalid() As journalid
        Get
            Return Me.journalidField
        End Get
        Set
            Me.journalidField = value
        End Set
    End Property
    
    Public Property datecreated() As datecreated
        Get
            Return Me.datecreatedField
        End Get
        Set
            Me.datecreatedField = value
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
    
    Public Property referenceno() As referenceno
        Get
            Return Me.referencenoField
        End Get
        Set
            Me.referencenoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Entries are written as customfield elements inside a customfields wrapper. Nothing omits the
    ''' wrapper, an empty array writes it empty, and Nothing slots inside the array are skipped.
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
    
    ''' <summary>
    ''' A single object rather than an array, so the gltransactionentries type decides how any inner
    ''' list is written.
    ''' </summary>
    Public Property gltransactionentries() As gltransactionentries
        Get
            Return Me.gltransactionentriesField
        End Get
        Set
            Me.gltransactionentriesField = value
        End Set
    End Property
End Class

End Namespace
