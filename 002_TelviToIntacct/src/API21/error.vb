' Holds one error entry from a reply as four text fields: a number, two descriptions and a
' correction. XmlSerializer fills them from child elements of the same names. The errorno field is
' a String, so codes are compared as text and never converted.
Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace API21
''' <summary>
''' Bracketed because Error is a VB keyword. The XML element is still named error, taken from the
''' class name.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class [error]
    
    Private errornoField As String
    
    Private descriptionField As String
    
    ''' <summary>
    ''' A second description element, kept separate from the first. Either may be Nothing when the
    ''' reply omits it.
    ''' </summary>
    Private description2Field As String
    
    Private correctionField As String
    
    Public Property errorno() As String
        Get
            Return Me.errornoField
        End Get
        Set
            Me.errornoField = value
        End Set
    End Property
    
    Public Property description() As String
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property
    
    Public Property description2() As String
        Get
            Return Me.description2Field
        End Get
        Set
            Me.description2Field = value
        End Set
    End Property
    
    Public Property correction() As String
        Get
            Return Me.correctionField
        End Get
        Set
            Me.correctionField = value
        End Set
    End Property
End Class
End Namespace
