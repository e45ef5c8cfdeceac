' Describes a get_aradjustment read request: an empty element carrying the key attribute and an
' externalkey flag attribute.
Imports System.Xml.Serialization

Namespace API30
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Class get_aradjustment

        Private keyField As String

        Private externalkeyField As get_aradjustmentExternalkey

        Public Sub New()
            ' Mirrors the DefaultValue on externalkey, so the flag is omitted from the XML until a
            ' caller sets a different member.
            Me.externalkeyField = get_aradjustmentExternalkey.[false]
        End Sub

        ''' <summary>
        ''' The key is written as-is as an attribute, and a Nothing key omits it.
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
        ''' DefaultValue tells XmlSerializer to skip the attribute when the value equals false. That
        ''' is why the constructor must set the same member.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(), _
         System.ComponentModel.DefaultValueAttribute(get_aradjustmentExternalkey.[false])> _
        Public Property externalkey() As get_aradjustmentExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set(ByVal value As get_aradjustmentExternalkey)
                Me.externalkeyField = value
            End Set
        End Property
    End Class
End Namespace
