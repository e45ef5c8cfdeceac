' Groups any number of modulepref entries under one moduleprefs element.
Imports System.Xml.Serialization

Namespace API21


<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Partial Public Class moduleprefs
    
    Private moduleprefField() As modulepref
    
    ''' <summary>
    ''' Each array entry is written as a modulepref child directly under moduleprefs, with no
    ''' wrapper. A Nothing or empty array produces no children, and reading refills the array from
    ''' the repeated elements.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("modulepref")>  _
    Public Property modulepref() As modulepref()
        Get
            Return Me.moduleprefField
        End Get
        Set
            Me.moduleprefField = value
        End Set
    End Property
End Class

End Namespace
