' Declares two XML root classes, primary and payto, for XmlSerializer to read and write. Each
' holds a single child element, which is either a contact or a contactname. Both classes map that
' child the same way, so the two stay interchangeable in shape.
Imports System.Xml.Serialization

Namespace API30

#Region "Read"
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Class primary

        Private itemField As Object

        ''' <summary>
        ''' The serializer picks the element name from the value's runtime type when writing, and
        ''' picks the type from the element name when reading. For example, a contactname instance
        ''' is written as &lt;contactname&gt;.
        ''' </summary>
        <XmlElement("contact", GetType(contact))>
        <XmlElement("contactname", GetType(contactname))>
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

#End Region

#Region "Write"

    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False)> _
    Public Class payto

        ''' <summary>
        ''' Holds one contact or contactname instance. A value of any other type cannot be
        ''' serialized.
        ''' </summary>
        Private itemField As Object

        ''' <summary>
        ''' Mirrors primary.Item, so changes to the allowed types should be made in both classes.
        ''' </summary>
        <XmlElement("contact", GetType(contact))>
        <XmlElement("contactname", GetType(contactname))>
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

#End Region

End Namespace
