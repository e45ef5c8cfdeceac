' Carries the bank details for a create_customerachinfo request as a flat set of seven child
' elements under a namespace-free root of that name. XmlSerializer reads and writes the properties
' in declaration order, so reordering them changes the element order in the request. Each accessor
' only stores or returns the value it is given, with no validation, so any check on required
' members falls to the caller or to whatever processes the request.
Namespace API30

''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class create_customerachinfo

    ''' <summary>
    ''' Declared first, so customerid is the first child element written.
    ''' </summary>
    Private customeridField As customerid

    Private banknameField As bankname

    Private bankadd1Field As bankadd1

    Private bankadd2Field As bankadd2

    ''' <summary>
    ''' aba and accountnumber are separate elements; a Nothing value in either drops that element
    ''' entirely rather than writing it empty.
    ''' </summary>
    Private abaField As aba

    Private accountnumberField As accountnumber

    Private bankaccounttypeField As bankaccounttype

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
    Public Property bankname() As bankname
        Get
            Return Me.banknameField
        End Get
        Set(value As bankname)
            Me.banknameField = value
        End Set
    End Property

    '''<remarks/>
    Public Property bankadd1() As bankadd1
        Get
            Return Me.bankadd1Field
        End Get
        Set(value As bankadd1)
            Me.bankadd1Field = value
        End Set
    End Property

    '''<remarks/>
    Public Property bankadd2() As bankadd2
        Get
            Return Me.bankadd2Field
        End Get
        Set(value As bankadd2)
            Me.bankadd2Field = value
        End Set
    End Property

    '''<remarks/>
    Public Property aba() As aba
        Get
            Return Me.abaField
        End Get
        Set(value As aba)
            Me.abaField = value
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
    Public Property bankaccounttype() As bankaccounttype
        Get
            Return Me.bankaccounttypeField
        End Get
        Set(value As bankaccounttype)
            Me.bankaccounttypeField = value
        End Set
    End Property

End Class

End Namespace
