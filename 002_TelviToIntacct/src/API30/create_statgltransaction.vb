' Holds the values of a create_statgltransaction element for XmlSerializer: journalid, datecreated
' and description as single children, followed by a wrapped list of glentry elements.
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
Public Class create_statgltransaction
    
    Private journalidField As journalid
    
    Private datecreatedField As datecreated
    
    Private descriptionField As description
    
    ''' <summary>
    ''' Array order is kept in the output, so the first glentry in the array is the first one
    ''' written.
    ''' </summary>
    Private statgltransactionentriesField() As glentry
    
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
    
    ''' <summary>
    ''' The wrapper is named statgltransactionentries and holds glentry children. Nothing skips the
    ''' wrapper, and Nothing slots in the array are not written.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("glentry", IsNullable:=false)>  _
    Public Property statgltransactionentries() As glentry()
        Get
            Return Me.statgltransactionentriesField
        End Get
        Set
            Me.statgltransactionentriesField = value
        End Set
    End Property
End Class

End Namespace
