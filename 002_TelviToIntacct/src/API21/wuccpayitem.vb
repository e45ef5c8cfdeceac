' Describes one payment line as plain strings for XmlSerializer, under a wuccpayitem root. The
' account reference travels in Item, and ItemElementName decides whether it is written as
' accountlabel or glaccountno, so the two must be set together. Values left Nothing are omitted
' from the output.
Namespace API21
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class wuccpayitem

    Private itemField As String

    Private itemElementNameField As ItemChoiceType24

    Private descriptionField As String

    Private paymentamountField As String

    Private departmentidField As String

    Private locationidField As String

    ''' <summary>
    ''' Both choices are strings, so the type alone cannot pick the element. XmlChoiceIdentifier
    ''' makes the serializer read ItemElementName to choose the name on write, and set
    ''' ItemElementName from the element it finds on read.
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
    ''' XmlIgnore keeps this enum out of the XML; it only steers Item. If it is never assigned, Item
    ''' goes out under whatever name the enum's default value maps to.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ItemElementName() As ItemChoiceType24
        Get
            Return Me.itemElementNameField
        End Get
        Set(ByVal value As ItemChoiceType24)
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
    ''' Kept as a string, so a value such as 125.50 is written exactly as supplied. No rounding,
    ''' culture handling or numeric check happens here.
    ''' </summary>
    Public Property paymentamount() As String
        Get
            Return Me.paymentamountField
        End Get
        Set(ByVal value As String)
            Me.paymentamountField = value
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
