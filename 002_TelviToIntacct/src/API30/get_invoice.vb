' Describes a get_invoice read request: an element with no children, identified by a key attribute
' plus an externalkey flag attribute.
Imports System.Xml.Serialization

Namespace API30
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Class get_invoice

        Private keyField As String

        Private externalkeyField As get_invoiceExternalkey

        Public Sub New()
            ' Keeps new instances equal to the declared DefaultValue, so externalkey is not
            ' serialized unless changed.
            Me.externalkeyField = get_invoiceExternalkey.[false]
        End Sub

        ''' <summary>
        ''' A String key written unchanged. Nothing leaves the attribute off the element.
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

        ''' <summary>
        ''' If the constructor and DefaultValue ever disagreed, every new request would start
        ''' writing this attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(), _
         System.ComponentModel.DefaultValueAttribute(get_invoiceExternalkey.[false])> _
        Public Property externalkey() As get_invoiceExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set(ByVal value As get_invoiceExternalkey)
                Me.externalkeyField = value
            End Set
        End Property
    End Class
End Namespace
