' Describes a delete_invoice request made up only of a key attribute and an externalkey flag
' attribute on an empty element.
Imports System.Xml.Serialization

Namespace API30
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Class delete_invoice

        Private keyField As String

        ''' <summary>
        ''' Each request type declares its own externalkey enum, so delete_invoiceExternalkey values
        ''' belong to this class only.
        ''' </summary>
        Private externalkeyField As delete_invoiceExternalkey

        Public Sub New()
            ' Starts at the DefaultValue member, which keeps externalkey out of the XML until it
            ' is set to something else.
            Me.externalkeyField = delete_invoiceExternalkey.[false]
        End Sub

        ''' <summary>
        ''' A plain String written unchanged as the key attribute. Nothing leaves the attribute out.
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

        <System.Xml.Serialization.XmlAttributeAttribute(), _
         System.ComponentModel.DefaultValueAttribute(delete_invoiceExternalkey.[false])> _
        Public Property externalkey() As delete_invoiceExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set(ByVal value As delete_invoiceExternalkey)
                Me.externalkeyField = value
            End Set
        End Property
    End Class
End Namespace
