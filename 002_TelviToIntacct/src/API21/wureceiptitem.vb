' Describes one receipt line for XmlSerializer. The account reference in Item is written as
' accountlabel or glaccountno according to ItemElementName. The amount and the department and
' location ids are plain strings sent as given, and Nothing values are omitted.
Namespace API21
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class wureceiptitem

    Private itemField As String

    Private itemElementNameField As ItemChoiceType26

    Private descriptionField As String

    Private amountField As String

    Private departmentidField As String

    Private locationidField As String

    ''' <summary>
    ''' ItemElementName, not the value's type, picks the element name here, because both options are
    ''' strings. Reading fills ItemElementName from the element it sees.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("accountlabel", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("glaccountno", GetType(String)),  _
     System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>  _
    Public Property Item() As String
        Get
            Return Me.itemField
        End Get
        Set(ByVal value As String)
            Me.itemField = value
        End Set
    End Property

    ''' <summary>
    ''' Excluded from the XML. Assign it alongside Item; otherwise its default value decides the
    ''' element name.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ItemElementName() As ItemChoiceType26
        Get
            Return Me.itemElementNameField
        End Get
        Set(ByVal value As ItemChoiceType26)
            Me.itemElementNameField = value
        End Set
    End Property

    Public Property description() As String
        Get
            Return Me.descriptionField
        End Get
        Set(ByVal value As String)
            Me.descriptionField = value
        End Set
    End Property

    ''' <summary>
    ''' This is text, not a number, so 40 and 40.00 produce different XML, and nothing here
    ''' validates the value.
    ''' </summary>
    Public Property amount() As String
        Get
            Return Me.amountField
        End Get
        Set(ByVal value As String)
            Me.amountField = value
        End Set
    End Property

    Public Property departmentid() As String
        Get
            Return Me.departmentidField
        End Get
        Set(ByVal value As String)
            Me.departmentidField = value
        End Set
    End Property

    Public Property locationid() As String
        Get
            Return Me.locationidField
        End Get
        Set(ByVal value As String)
            Me.locationidField = value
        End Set
    End Property
End Class
End Namespace
