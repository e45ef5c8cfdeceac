' Describes a delete_apaccountlabel request whose entire content is two attributes on an otherwise
' empty element: the accountlabel to remove and the externalkey flag.
Imports System.Xml.Serialization

Namespace API30
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Class delete_apaccountlabel

        Private accountlabelField As String

        Private externalkeyField As delete_apaccountlabelExternalkey

        Public Sub New()
            ' Uses the same value as the DefaultValue below, so a new instance writes no
            ' externalkey attribute until a caller sets a different member.
            Me.externalkeyField = delete_apaccountlabelExternalkey.[false]
        End Sub

        ''' <summary>
        ''' Written as an attribute, not a child element. Leaving it Nothing omits the attribute and
        ''' produces a bare, empty delete_apaccountlabel element.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property accountlabel() As String
            Get
                Return Me.accountlabelField
            End Get
            Set(ByVal value As String)
                Me.accountlabelField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(), _
         System.ComponentModel.DefaultValueAttribute(delete_apaccountlabelExternalkey.[false])> _
        Public Property externalkey() As delete_apaccountlabelExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set(ByVal value As delete_apaccountlabelExternalkey)
                Me.externalkeyField = value
            End Set
        End Property
    End Class
End Namespace
