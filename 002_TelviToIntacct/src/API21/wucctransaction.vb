' Models one transaction for XmlSerializer, with string header fields, a datecreated object, and
' its payment lines in wuccpayitems. Elements are written in the order the properties are
' declared, and any property left Nothing is left out of the XML.
Namespace API21
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class wucctransaction

    Private creditcardidField As String

    ''' <summary>
    ''' This field has its own type, so the date is written as a nested datecreated element whose
    ''' content comes from that class's mapping.
    ''' </summary>
    Private datecreatedField As datecreated

    Private payeeField As String

    Private referencenoField As String

    Private descriptionField As String

    Private wuccpayitemsField() As wuccpayitem

    Public Property creditcardid() As String
        Get
            Return Me.creditcardidField
        End Get
        Set(ByVal value As String)
            Me.creditcardidField = value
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

    Public Property payee() As String
        Get
            Return Me.payeeField
        End Get
        Set(ByVal value As String)
            Me.payeeField = value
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
    ''' Written as a wuccpayitems wrapper with one wuccpayitem per line. Nothing lines are skipped
    ''' because IsNullable is false, and a Nothing array drops the wrapper as well.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("wuccpayitem", IsNullable:=false)>  _
    Public Property wuccpayitems() As wuccpayitem()
        Get
            Return Me.wuccpayitemsField
        End Get
        Set(ByVal value As wuccpayitem())
            Me.wuccpayitemsField = value
        End Set
    End Property
End Class
End Namespace
