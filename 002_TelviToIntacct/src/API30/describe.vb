' Builds a describe request: a root with an object attribute, an optional externalkey attribute,
' and a doctypes wrapper element containing one doctype element per array entry. The object
' property is bracketed because Object is a Visual Basic keyword; the XML attribute is still named
' object.
Namespace API30

''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class describe

    ''' <summary>
    ''' Nothing leaves out the doctypes wrapper, while an empty array writes it with no doctype
    ''' children.
    ''' </summary>
    Private doctypesField() As doctype

    Private objectField As String

    ''' <summary>
    ''' The initial false matches the declared default, so the attribute is omitted until it is
    ''' changed.
    ''' </summary>
    Private externalkeyField As describeExternalkey = describeExternalkey.false

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("doctype", IsNullable:=false)>
    Public Property doctypes() As doctype()
        Get
            Return Me.doctypesField
        End Get
        Set(value As doctype())
            Me.doctypesField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property [object]() As String
        Get
            Return Me.objectField
        End Get
        Set(value As String)
            Me.objectField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),
    System.ComponentModel.DefaultValueAttribute(describeExternalkey.false)>
    Public Property externalkey() As describeExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set(value As describeExternalkey)
            Me.externalkeyField = value
        End Set
    End Property

End Class

End Namespace
