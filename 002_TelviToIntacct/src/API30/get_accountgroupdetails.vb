' Holds the single accountgroupname child of a get_accountgroupdetails element for XmlSerializer.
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
Public Class get_accountgroupdetails
    
    ''' <summary>
    ''' While this is Nothing, the get_accountgroupdetails element is written with no children.
    ''' </summary>
    Private accountgroupnameField As accountgroupname
    
    Public Property accountgroupname() As accountgroupname
        Get
            Return Me.accountgroupnameField
        End Get
        Set
            Me.accountgroupnameField = value
        End Set
    End Property
End Class

End Namespace
