' Represents a delete_customerachinfo request as an empty root element that carries only
' attributes: recordno, a plain string, and externalkey. A Nothing recordno leaves that attribute
' out. externalkey is written only when it is not false.
Namespace API30

''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class delete_customerachinfo

    Private recordnoField As String

    ''' <summary>
    ''' Matches the false default on the property, so a new request carries only the recordno
    ''' attribute.
    ''' </summary>
    Private externalkeyField As delete_customerachinfoExternalkey = delete_customerachinfoExternalkey.false

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property recordno() As String
        Get
            Return Me.recordnoField
        End Get
        Set(value As String)
            Me.recordnoField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),
    System.ComponentModel.DefaultValueAttribute(delete_customerachinfoExternalkey.false)>
    Public Property externalkey() As delete_customerachinfoExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set(value As delete_customerachinfoExternalkey)
            Me.externalkeyField = value
        End Set
    End Property

End Class

End Namespace
