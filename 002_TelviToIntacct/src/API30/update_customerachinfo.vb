' Holds an update_customerachinfo request: six bank-detail child elements in declaration order,
' plus recordno and externalkey attributes on the namespace-free root. Unlike
' create_customerachinfo, it has no customerid element; recordno is carried as an attribute
' instead. Child members left as Nothing are skipped, so only members that have been set appear in
' the XML.
Namespace API30

''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class update_customerachinfo

    ''' <summary>
    ''' First child element written; the declaration order here is the element order in the request.
    ''' </summary>
    Private banknameField As bankname

    Private bankadd1Field As bankadd1

    Private bankadd2Field As bankadd2

    Private abaField As aba

    Private accountnumberField As accountnumber

    Private bankaccounttypeField As bankaccounttype

    ''' <summary>
    ''' The record number string is written as an attribute, not a child; Nothing removes it from
    ''' the root.
    ''' </summary>
    Private recordnoField As String

    ''' <summary>
    ''' Starts at false in line with the DefaultValueAttribute, so externalkey is omitted unless a
    ''' caller sets another value.
    ''' </summary>
    Private externalkeyField As update_customerachinfoExternalkey = update_customerachinfoExternalkey.false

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

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property recordno() As String
        Get
            ' Returns the stored string unchanged; an empty string still serializes as an empty
            ' recordno attribute.
            Return Me.recordnoField
        End Get
        Set(value As String)
            Me.recordnoField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),
    System.ComponentModel.DefaultValueAttribute(update_customerachinfoExternalkey.false)>
    Public Property externalkey() As update_customerachinfoExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set(value As update_customerachinfoExternalkey)
            ' Assigning false again after another value makes the attribute disappear from the
            ' next serialization.
            Me.externalkeyField = value
        End Set
    End Property

End Class

End Namespace
