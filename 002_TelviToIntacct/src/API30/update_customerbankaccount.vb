' Represents an update_customerbankaccount request with five child elements, accountholder through
' defaultaccount, and recordno and externalkey attributes on the root. Compared with
' create_customerbankaccount, it has no members for customer, account number, routing number,
' account type or bank name, so those cannot be sent through this class. Unset children are
' omitted, and externalkey appears only when it is not false.
Namespace API30

''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class update_customerbankaccount

    ''' <summary>
    ''' First of the child elements; XmlSerializer writes them in the order declared here.
    ''' </summary>
    Private accountholderField As accountholder

    Private descriptionField As description

    Private statusField As status

    Private mailaddressField As mailaddress

    ''' <summary>
    ''' Last child element; Nothing leaves it out.
    ''' </summary>
    Private defaultaccountField As defaultaccount

    ''' <summary>
    ''' A string attribute on the root; because it is an attribute, its position in the class does
    ''' not affect the element order.
    ''' </summary>
    Private recordnoField As String

    ''' <summary>
    ''' The initial false equals the declared default, so new instances serialize without
    ''' externalkey.
    ''' </summary>
    Private externalkeyField As update_customerbankaccountExternalkey = update_customerbankaccountExternalkey.false

    '''<remarks/>
    Public Property accountholder() As accountholder
        Get
            Return Me.accountholderField
        End Get
        Set(value As accountholder)
            Me.accountholderField = value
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
    Public Property defaultaccount() As defaultaccount
        Get
            Return Me.defaultaccountField
        End Get
        Set(value As defaultaccount)
            Me.defaultaccountField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property recordno() As String
        Get
            Return Me.recordnoField
        End Get
        Set(value As String)
            ' The setter accepts any string, including an empty one, without checks.
            Me.recordnoField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),
    System.ComponentModel.DefaultValueAttribute(update_customerbankaccountExternalkey.false)>
    Public Property externalkey() As update_customerbankaccountExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set(value As update_customerbankaccountExternalkey)
            Me.externalkeyField = value
        End Set
    End Property

End Class

End Namespace
