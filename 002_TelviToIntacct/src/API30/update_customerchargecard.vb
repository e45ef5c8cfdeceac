' Shapes an update_customerchargecard request: six child elements from exp_month to defaultcard in
' declaration order, plus recordno and externalkey attributes on the root. There is no card number
' or card type member, so only the expiry, description, status, mail address and default card
' elements can be carried. Members left as Nothing are dropped. externalkey is written only when
' it is changed from false.
Namespace API30

''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class update_customerchargecard

    ''' <summary>
    ''' Expiry month and year are separate elements; setting one without the other sends only that
    ''' one.
    ''' </summary>
    Private exp_monthField As exp_month

    Private exp_yearField As exp_year

    Private descriptionField As description

    Private statusField As status

    Private mailaddressField As mailaddress

    Private defaultcardField As defaultcard

    ''' <summary>
    ''' Serialized as an attribute on the root rather than as a child element; Nothing omits it.
    ''' </summary>
    Private recordnoField As String

    ''' <summary>
    ''' Starts at false, the DefaultValueAttribute value, so externalkey stays out of untouched
    ''' requests.
    ''' </summary>
    Private externalkeyField As update_customerchargecardExternalkey = update_customerchargecardExternalkey.false

    '''<remarks/>
    Public Property exp_month() As exp_month
        Get
            Return Me.exp_monthField
        End Get
        Set(value As exp_month)
            Me.exp_monthField = value
        End Set
    End Property

    '''<remarks/>
    Public Property exp_year() As exp_year
        Get
            Return Me.exp_yearField
        End Get
        Set(value As exp_year)
            Me.exp_yearField = value
        End Set
    End Property

    '''<remarks/>
    Public Property description() As description
        Get
            Return Me.descriptionField
        End Get
        Set(value As description)
            Me.descriptionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property status() As status
        Get
            Return Me.statusField
        End Get
        Set(value As status)
            Me.statusField = value
        End Set
    End Property

    '''<remarks/>
    Public Property mailaddress() As mailaddress
        Get
            Return Me.mailaddressField
        End Get
        Set(value As mailaddress)
            Me.mailaddressField = value
        End Set
    End Property

    '''<remarks/>
    Public Property defaultcard() As defaultcard
        Get
            Return Me.defaultcardField
        End Get
        Set(value As defaultcard)
            Me.defaultcardField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property recordno() As String
        Get
            ' Hands back the stored string unchanged; an empty string is still written as an empty
            ' attribute.
            Return Me.recordnoField
        End Get
        Set(value As String)
            Me.recordnoField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),
    System.ComponentModel.DefaultValueAttribute(update_customerchargecardExternalkey.false)>
    Public Property externalkey() As update_customerchargecardExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set(value As update_customerchargecardExternalkey)
            ' Any value other than false is written; putting false back removes the attribute
            ' again.
            Me.externalkeyField = value
        End Set
    End Property

End Class

End Namespace
