' Defines the XML shapes for three delete requests, each serialized by XmlSerializer as a root
' element named after its class and placed in no namespace. None of the classes has child
' elements, so each instance is written as an empty element whose attributes carry all the data.
' The two transaction classes share one layout: a key attribute plus an external flag that is left
' out of the XML while it holds its default. The item class carries a single identifier attribute.
Namespace API30

    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
    Public Class delete_potransaction

        ''' <summary>
        ''' Written as the key attribute on the root element; when it is Nothing, no key attribute
        ''' is written at all.
        ''' </summary>
        Private keyField As String

        ''' <summary>
        ''' Starts at the member named false, which matches the DefaultValue on external, so a new
        ''' instance writes no external attribute until a caller assigns another member.
        ''' </summary>
        Private externalField As delete_potransactionExternal = delete_potransactionExternal.false

        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute, _
         System.ComponentModel.DefaultValueAttribute(delete_potransactionExternal.false)>
        Public Property external() As delete_potransactionExternal
            Get
                Return Me.externalField
            End Get
            Set
                Me.externalField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
    Public Class delete_item

        ''' <summary>
        ''' Written as the itemid attribute; when it is Nothing, the element is written with no
        ''' attributes.
        ''' </summary>
        Private itemidField As String

        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property itemid() As String
            Get
                Return Me.itemidField
            End Get
            Set
                Me.itemidField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)>
    Public Class delete_ictransaction

        Private keyField As String

        ''' <summary>
        ''' The field initializer matters on reading as well: XmlSerializer does not apply
        ''' DefaultValue when the attribute is missing, so this starting value is what an absent
        ''' external attribute yields.
        ''' </summary>
        Private externalField As delete_ictransactionExternal = delete_ictransactionExternal.false

        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute, _
         System.ComponentModel.DefaultValueAttribute(delete_ictransactionExternal.false)>
        Public Property external() As delete_ictransactionExternal
            Get
                Return Me.externalField
            End Get
            Set
                Me.externalField = value
            End Set
        End Property
    End Class
End Namespace
