' Carries one earning-type record as five text fields. XmlSerializer maps them to child elements
' of an earningtype element, named after the properties and written in declaration order. Every
' value is a String, so nothing is parsed or checked here, and a field left as Nothing is simply
' left out of the written XML.
Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace API21
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class earningtype
    
    Private nameField As String
    
    ''' <summary>
    ''' Plain text with no list of allowed values. Any string, including an empty one, is stored and
    ''' written back unchanged.
    ''' </summary>
    Private methodField As String
    
    Private billableacctnoField As String
    
    Private nonbillableacctnoField As String
    
    ''' <summary>
    ''' Kept as raw text, so "1.5" is returned exactly as received. A caller needing a number must
    ''' parse it, and non-numeric text causes no error during deserialization.
    ''' </summary>
    Private ratemultiplierField As String
    
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
        End Set
    End Property
    
    Public Property method() As String
        Get
            Return Me.methodField
        End Get
        Set
            Me.methodField = value
        End Set
    End Property
    
    Public Property billableacctno() As String
        Get
            Return Me.billableacctnoField
        End Get
        Set
            Me.billableacctnoField = value
        End Set
    End Property
    
    Public Property nonbillableacctno() As String
        Get
            Return Me.nonbillableacctnoField
        End Get
        Set
            Me.nonbillableacctnoField = value
        End Set
    End Property
    
    Public Property ratemultiplier() As String
        Get
            Return Me.ratemultiplierField
        End Get
        Set
            Me.ratemultiplierField = value
        End Set
    End Property
End Class
End Namespace
