' Represents one receivables account label as flat strings for XmlSerializer. It pairs a label
' with a GL account number, an offset account number, a status and a tax code. There are no nested
' types or arrays, so each property maps to exactly one child element, which is omitted when the
' value is Nothing.
Imports System.Xml.Serialization

Namespace API21
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class araccountlabel
    
    ''' <summary>
    ''' Account numbers are kept as strings, so a value such as 0100 keeps its leading zero, which
    ''' parsing it as a number would drop.
    ''' </summary>
    Private glaccountnoField As String
    
    Private accountlabelField As String
    
    Private descriptionField As String
    
    ''' <summary>
    ''' offsetglaccountno is independent of glaccountno; nothing here requires the two to differ or
    ''' to both be set.
    ''' </summary>
    Private offsetglaccountnoField As String
    
    ''' <summary>
    ''' status and taxcode are free text, with no allowed values checked here.
    ''' </summary>
    Private statusField As String
    
    Private taxcodeField As String
    
    Public Property glaccountno() As String
        Get
            Return Me.glaccountnoField
        End Get
        Set
            Me.glaccountnoField = value
        End Set
    End Property
    
    Public Property accountlabel() As String
        Get
            Return Me.accountlabelField
        End Get
        Set
            Me.accountlabelField = value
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
    
    Public Property offsetglaccountno() As String
        Get
            Return Me.offsetglaccountnoField
        End Get
        Set
            Me.offsetglaccountnoField = value
        End Set
    End Property
    
    Public Property status() As String
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
    
    Public Property taxcode() As String
        Get
            Return Me.taxcodeField
        End Get
        Set
            Me.taxcodeField = value
        End Set
    End Property
End Class
End Namespace
