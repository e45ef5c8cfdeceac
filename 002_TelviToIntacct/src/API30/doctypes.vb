' Represents a standalone doctypes root. Its doctype array items are written directly as repeated
' doctype children, because XmlElementAttribute on an array adds no wrapper element.
Namespace API30

''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class doctypes

    ''' <summary>
    ''' A Nothing or empty array produces a doctypes root with no children.
    ''' </summary>
    Private doctypeField() As doctype

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("doctype")>
    Public Property doctype() As doctype()
        Get
            Return Me.doctypeField
        End Get
        Set(value As doctype())
            Me.doctypeField = value
        End Set
    End Property

End Class

End Namespace
