' Pairs a category with a contact name so that contactlist can hold a list of categorized contact
' references. Both values are text child elements.
Imports System.Xml.Serialization

Namespace API21


<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Partial Public Class contactitem
    
    ''' <summary>
    ''' Neither value is checked, and either one left Nothing drops its element. As a result, an
    ''' item may be written with only one of the two.
    ''' </summary>
    Private categoryField As String
    
    Private contactnameField As String
    
    Public Property category() As String
        Get
            Return Me.categoryField
        End Get
        Set
            Me.categoryField = value
        End Set
    End Property
    
    Public Property contactname() As String
        Get
            Return Me.contactnameField
        End Get
        Set
            Me.contactnameField = value
        End Set
    End Property
End Class

End Namespace
