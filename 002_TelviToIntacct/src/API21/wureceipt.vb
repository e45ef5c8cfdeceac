' Models one receipt for XmlSerializer, covering bank account, creation and deposit data, a
' customer-or-payer value, reference, description and its lines in wureceiptitems. Item holds the
' customer or payer value, and ItemElementName picks which of the two element names it is written
' under, so the pair must stay in step. datecreated and depositdate are their own types and nest
' as child elements, while string fields left Nothing are omitted. Output order follows property
' declaration order.
Namespace API21
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class wureceipt

    Private bankaccountidField As String

    Private datecreatedField As datecreated

    Private depositidField As String

    ''' <summary>
    ''' This is a different type from datecreated, so each date is written through its own class's
    ''' mapping.
    ''' </summary>
    Private depositdateField As depositdate

    Private itemField As String

    Private itemElementNameField As ItemChoiceType25

    Private referencenoField As String

    Private descriptionField As String

    Private wureceiptitemsField() As wureceiptitem

    Public Property bankaccountid() As String
        Get
            Return Me.bankaccountidField
        End Get
        Set(ByVal value As String)
            Me.bankaccountidField = value
        End Set
    End Property

    Public Property datecreated() As datecreated
        Get
            Return Me.datecreatedField
        End Get
        Set(ByVal value As datecreated)
            Me.datecreatedField = value
        End Set
    End Property

    Public Property depositid() As String
        Get
            Return Me.depositidField
        End Get
        Set(ByVal value As String)
            Me.depositidField = value
        End Set
    End Property

    Public Property depositdate() As depositdate
        Get
            Return Me.depositdateField
        End Get
        Set(ByVal value As depositdate)
            Me.depositdateField = value
        End Set
    End Property

    ''' <summary>
    ''' Both choices are strings, so the serializer uses ItemElementName to write customerid or
    ''' payer. On reading, it sets ItemElementName to match the element it found.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("customerid", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("payer", GetType(String)),  _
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
    ''' Kept out of the XML by XmlIgnore. If it is never assigned, the enum's default value fixes
    ''' the element name used for Item.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ItemElementName() As ItemChoiceType25
        Get
            Return Me.itemElementNameField
        End Get
        Set(ByVal value As ItemChoiceType25)
            Me.itemElementNameField = value
        End Set
    End Property

    Public Property referenceno() As String
        Get
            Return Me.referencenoField
        End Get
        Set(ByVal value As String)
            Me.referencenoField = value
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
    ''' Serialized as a wureceiptitems wrapper holding one wureceiptitem per entry. Nothing entries
    ''' are skipped because IsNullable is false.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("wureceiptitem", IsNullable:=false)>  _
    Public Property wureceiptitems() As wureceiptitem()
        Get
            Return Me.wureceiptitemsField
        End Get
        Set(ByVal value As wureceiptitem())
            Me.wureceiptitemsField = value
        End Set
    End Property
End Class
End Namespace
