' Describes a create_customerchargecard request as nine child elements under a namespace-free root
' of that name, written in declaration order by XmlSerializer. The card number, card type, expiry
' month and expiry year are each separate elements. Any member left as Nothing is omitted from the
' XML. Setting a property only replaces the stored value, and nothing is checked until the request
' is processed elsewhere.
Namespace API30

''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class create_customerchargecard

    Private customeridField As customerid

    ''' <summary>
    ''' The card number is its own element; the class does nothing to mask or reformat it, so
    ''' whatever the caller places here is serialized as is.
    ''' </summary>
    Private cardnumField As cardnum

    Private cardtypeField As cardtype

    ''' <summary>
    ''' Expiry is split into exp_month and exp_year elements written one after the other; setting
    ''' only one of them writes only that one.
    ''' </summary>
    Private exp_monthField As exp_month

    Private exp_yearField As exp_year

    Private descriptionField As description

    Private statusField As status

    Private mailaddressField As mailaddress

    ''' <summary>
    ''' Declared last, so defaultcard is the final child element when it is present.
    ''' </summary>
    Private defaultcardField As defaultcard

    '''<remarks/>
    Public Property customerid() As customerid
        Get
            Return Me.customeridField
        End Get
        Set(value As customerid)
            Me.customeridField = value
        End Set
    End Property

    '''<remarks/>
    Public Property cardnum() As cardnum
        Get
            Return Me.cardnumField
        End Get
        Set(value As cardnum)
            Me.cardnumField = value
        End Set
    End Property

    '''<remarks/>
    Public Property cardtype() As cardtype
        Get
            Return Me.cardtypeField
        End Get
        Set(value As cardtype)
            Me.cardtypeField = value
        End Set
    End Property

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

End Class

End Namespace
