' Describes an update_cctransaction request, identified by the key attribute. It carries a new
' payment date, reference number, payee, description, supdocid and currency, plus optional
' exchange rate details, custom fields and line items. The exchange rate details use a choice
' pattern: Items holds the values, and ItemsElementName records, position by position, which
' element name each value is written under. The updateccpayitems array can mix ccpayitem and
' updateccpayitem objects, and each one is written under the name that matches its type.
Imports System.Xml.Serialization

Namespace API21


<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>
Partial Public Class update_cctransaction

    ''' <summary>
    ''' Nested paymentdate object. If it is Nothing, the paymentdate element is omitted.
    ''' </summary>
    Private paymentdateField As paymentdate

    Private referencenoField As String

    Private payeeField As String

    Private descriptionField As String

    Private supdocidField As String

    ''' <summary>
    ''' currency is plain text and is not checked against any list of codes.
    ''' </summary>
    Private currencyField As String

    ''' <summary>
    ''' Parallel to itemsElementNameField: entry i in each array describes the same output element,
    ''' so the two arrays must grow and shrink together.
    ''' </summary>
    Private itemsField() As Object

    Private itemsElementNameField() As ItemsChoiceType3

    Private customfieldsField() As customfield

    Private updateccpayitemsField() As Object

    Private keyField As String

    Public Property paymentdate() As paymentdate
        Get
            Return Me.paymentdateField
        End Get
        Set
            Me.paymentdateField = value
        End Set
    End Property

    Public Property referenceno() As String
        Get
            Return Me.referencenoField
        End Get
        Set
            Me.referencenoField = value
        End Set
    End Property

    Public Property payee() As String
        Get
            Return Me.payeeField
        End Get
        Set
            Me.payeeField = value
        End Set
    End Property

    Public Property description() As String
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property

    Public Property supdocid() As String
        Get
            Return Me.supdocidField
        End Get
        Set
            Me.supdocidField = value
        End Set
    End Property

    Public Property currency() As String
        Get
            Return Me.currencyField
        End Get
        Set
            Me.currencyField = value
        End Set
    End Property

    ''' <summary>
    ''' exchrate and exchratetype are both String, so the runtime type cannot pick the element name;
    ''' XmlChoiceIdentifier reads the matching ItemsElementName entry instead. For example, Items
    ''' {"1.1", "Spot"} paired with entries for exchrate and exchratetype writes an exchrate element
    ''' and then an exchratetype element. An exchratedate object is written as exchratedate.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("exchrate", Type:=GetType(String)),
     System.Xml.Serialization.XmlElementAttribute("exchratedate", Type:=GetType(exchratedate)),
     System.Xml.Serialization.XmlElementAttribute("exchratetype", Type:=GetType(String)),
     System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemsElementName")>
    Public Property Items() As Object()
        Get
            Return Me.itemsField
        End Get
        Set
            Me.itemsField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this array out of the XML itself; it only decides which name each entry of
    ''' Items is written under. When reading, the serializer fills it to record which element each
    ''' value came from.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("ItemsElementName"),
     System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property ItemsElementName() As ItemsChoiceType3()
        Get
            Return Me.itemsElementNameField
        End Get
        Set
            Me.itemsElementNameField = value
        End Set
    End Property

    ''' <summary>
    ''' Written inside a customfields wrapper with one customfield child per entry. The wrapper is
    ''' omitted when the array is Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>
    Public Property customfields() As customfield()
        Get
            Return Me.customfieldsField
        End Get
        Set
            Me.customfieldsField = value
        End Set
    End Property

    ''' <summary>
    ''' Written inside an updateccpayitems wrapper. Each entry becomes a ccpayitem or an
    ''' updateccpayitem element depending on its runtime type, and any other type makes
    ''' serialization throw.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("ccpayitem", GetType(ccpayitem), IsNullable:=false),
     System.Xml.Serialization.XmlArrayItemAttribute("updateccpayitem", GetType(updateccpayitem), IsNullable:=false)>
    Public Property updateccpayitems() As Object()
        Get
            Return Me.updateccpayitemsField
        End Get
        Set
            Me.updateccpayitemsField = value
        End Set
    End Property

    ''' <summary>
    ''' key is written as an attribute on the update_cctransaction tag rather than as a child
    ''' element. If it is Nothing, the attribute is omitted.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property key() As String
        Get
            Return Me.keyField
        End Get
        Set
            Me.keyField = value
        End Set
    End Property
End Class

End Namespace
