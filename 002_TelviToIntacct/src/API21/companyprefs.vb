' Groups any number of companypref entries under one companyprefs element.
Imports System.Xml.Serialization

Namespace API21


<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Partial Public Class companyprefs
    
    Private companyprefField() As companypref
    
    ''' <summary>
    ''' XmlElement on an array writes each entry as a companypref child directly under companyprefs,
    ''' with no extra wrapper. When reading, the repeated elements are collected back into this
    ''' array, and a Nothing or empty array yields no children.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("companypref")>  _
    Public Property companypref() As companypref()
        Get
            Return Me.companyprefField
        End Get
        Set
            Me.companyprefField = value
        End Set
    End Property
End Class

End Namespace
