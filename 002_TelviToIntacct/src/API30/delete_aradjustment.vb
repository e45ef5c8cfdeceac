' Describes a delete_aradjustment request carried entirely in two attributes on an element with no
' children: the key of the record and the externalkey flag.
Imports System.Xml.Serialization

Namespace API30
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Class delete_aradjustment

        ''' <summary>
        ''' key is a plain String, so it is written exactly as the caller supplies it, with no
        ''' formatting or trimming.
        ''' </summary>
        Private keyField As String

        Private externalkeyField As delete_aradjustmentExternalkey

        Public Sub New()
            ' Matching the DefaultValue on externalkey means the attribute is written only once
            ' the caller chooses a value other than false.
            Me.externalkeyField = delete_aradjustmentExternalkey.[false]
        End Sub

        ''' <summary>
        ''' A Nothing key drops the key attribute, so the element would then carry no identifier at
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

        <System.Xml.Serialization.XmlAttributeAttribute(), _
         System.ComponentModel.DefaultValueAttribute(delete_aradjustmentExternalkey.[false])> _
        Public Property externalkey() As delete_aradjustmentExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set(ByVal value As delete_aradjustmentExternalkey)
                Me.externalkeyField = value
            End Set
        End Property
    End Class
End Namespace
