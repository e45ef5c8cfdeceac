' Describes a delete_recurringinvoice request whose only content is a key attribute. Unlike the
' other delete requests, it has no externalkey flag and no constructor.
Imports System.Xml.Serialization

Namespace API30
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Class delete_recurringinvoice

        Private keyField As String

        ''' <summary>
        ''' Nothing leaves the attribute out, and the element is then written with no content at
        ''' all.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set(ByVal value As String)
                Me.keyField = value
            End Set
        End Property
    End Class
End Namespace
