' Describes one module preference as an element with application, preference and prefvalue
' children. moduleprefs gathers any number of these.
Imports System.Xml.Serialization

Namespace API21


<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Partial Public Class modulepref
    
    ''' <summary>
    ''' application and preference together name the setting, and prefvalue carries its value. All
    ''' three are unchecked strings, and any left Nothing is dropped from the output.
    ''' </summary>
    Private applicationField As String
    
    Private preferenceField As String
    
    Private prefvalueField As String
    
    Public Property application() As String
        Get
            Return Me.applicationField
        End Get
        Set
            Me.applicationField = value
        End Set
    End Property
    
    Public Property preference() As String
        Get
            Return Me.preferenceField
        End Get
        Set
            Me.preferenceField = value
        End Set
    End Property
    
    Public Property prefvalue() As String
        Get
            Return Me.prefvalueField
        End Get
        Set
            Me.prefvalueField = value
        End Set
    End Property
End Class

End Namespace
