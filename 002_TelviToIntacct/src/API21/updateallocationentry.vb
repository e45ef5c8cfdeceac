' Lets one XML list hold two element kinds, entry and updateentry, by keeping them together in an
' Object array that XmlSerializer maps under an updateallocationentry root.
Namespace API21
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class updateallocationentry

    Private itemsField() As Object

    ''' <summary>
    ''' Element name and runtime type are tied together. An entry object is written as entry and an
    ''' updateentry object as updateentry, and reading does the reverse. Mixed kinds keep their
    ''' document order, and an item of any other type makes serialization throw.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("entry", GetType(entry)),  _
     System.Xml.Serialization.XmlElementAttribute("updateentry", GetType(updateentry))>  _
    Public Property Items() As Object()
        Get
            Return Me.itemsField
        End Get
        Set(ByVal value As Object())
            Me.itemsField = value
        End Set
    End Property
End Class
End Namespace
