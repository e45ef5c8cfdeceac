' Models a create_customerbankaccount request: ten child elements under a root of that name with
' no XML namespace. XmlSerializer builds the element sequence from the properties in the order
' they are declared, from customerid through defaultaccount, and omits any whose value is Nothing.
' The class does no checking and keeps no state beyond its fields. Callers fill in whichever
' members the request needs and hand the object to the serializer.
Namespace API30

''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class create_customerbankaccount

    ''' <summary>
    ''' Declared first, so customerid is the first element in the output.
    ''' </summary>
    Private customeridField As customerid

    Private accountnumberField As accountnumber

    ''' <summary>
    ''' Declared right after accountnumber, so the two are written as adjacent elements.
    ''' </summary>
    Private routingnumberField As routingnumber

    Private accounttypeField As accounttype

    Private banknameField As bankname

    Private accountholderField As accountholder

    Private descriptionField As description

    Private statusField As status

    Private mailaddressField As mailaddress

    ''' <summary>
    ''' Declared last, so defaultaccount is the final child element; leaving it Nothing drops it
    ''' from the request.
    ''' </summary>
    Private defaultaccountField As defaultaccount

    '''<remarks/>
    Public Property customerid() As customerid
        Get
            Return Me.customeridField
        End Get
        Set(value As customerid)
            ' The setter stores the value as given without validation, so a wrong or empty
            ' customer reference only surfaces when the request is processed.
            Me.customeridField = value
        End Set
    End Property

    '''<remarks/>
    Public Property accountnumber() As accountnumber
        Get
            Return Me.accountnumberField
        End Get
        Set(value As accountnumber)
            Me.accountnumberField = value
        End Set
    End Property

    '''<remarks/>
    Public Property routingnumber() As routingnumber
        Get
            Return Me.routingnumberField
        End Get
        Set(value As routingnumber)
            Me.routingnumberField = value
        End Set
    End Property

    '''<remarks/>
    Public Property accounttype() As accounttype
        Get
            Return Me.accounttypeField
        End Get
        Set(value As accounttype)
            Me.accounttypeField = value
        End Set
    End Property

    '''<remarks/>
    Public Property bankname() As bankname
        Get
            Return Me.banknameField
        End Get
        Set(value As bankname)
            Me.banknameField = value
        End Set
    End Property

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
End Class

End Namespace
