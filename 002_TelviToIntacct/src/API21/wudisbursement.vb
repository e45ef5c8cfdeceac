' Models one disbursement for XmlSerializer, covering bank account, date, a payee-or-vendor value,
' reference, description and its lines in wudisbursementitems. The party value sits in Item, and
' ItemElementName chooses whether it is emitted as payee or vendorid, so both must be set
' together. Elements follow declaration order, and Nothing values are omitted.
Namespace API21
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class wudisbursement

    Private bankaccountidField As String

    ''' <summary>
    ''' Nested as a datecreated child element whose structure is defined by that class, not by a
    ''' string here.
    ''' </summary>
    Private datecreatedField As datecreated

    Private itemField As String

    Private itemElementNameField As ItemChoiceType27

    Private referencenoField As String

    Private descriptionField As String

    Private wudisbursementitemsField() As wudisbursementitem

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

    ''' <summary>
    ''' Both element names carry strings, so the serializer cannot tell them apart by type. It
    ''' writes Item under the name given by ItemElementName, and when reading it records which of
    ''' payee or vendorid it found.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("payee", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("vendorid", GetType(String)),  _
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
    ''' XmlIgnore keeps the selector out of the XML. If it is left unset, Item is sent under the
    ''' name of the enum's default value.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ItemElementName() As ItemChoiceType27
        Get
            Return Me.itemElementNameField
        End Get
        Set(ByVal value As ItemChoiceType27)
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
    ''' Produces a wudisbursementitems wrapper with one wudisbursementitem per entry. Nothing
    ''' entries are dropped because IsNullable is false, and a Nothing array omits the wrapper.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("wudisbursementitem", IsNullable:=false)>  _
    Public Property wudisbursementitems() As wudisbursementitem()
        Get
            Return Me.wudisbursementitemsField
        End Get
        Set(ByVal value As wudisbursementitem())
            Me.wudisbursementitemsField = value
        End Set
    End Property
End Class
End Namespace
