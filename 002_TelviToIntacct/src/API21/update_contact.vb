' Carries the fields of an update_contact request for XmlSerializer. contactname, set_nulls and
' externalkey become attributes of the root element, and every other property becomes a child
' element of the same name. Properties left at Nothing are omitted, so a caller fills in only the
' fields it wants sent. set_nulls and externalkey are enum values that start at false and are left
' out of the XML while they stay false.
Imports System.Xml.Serialization

Namespace API21
<Serializable()>
<System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>
<System.Diagnostics.DebuggerStepThrough()>
<System.ComponentModel.DesignerCategory("code")>
<XmlType(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1")>
<XmlRoot([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
Public Class update_contact
    ''' <summary>
    ''' No Order is set on any element, so the child elements follow the serializer's member order.
    ''' Keep these declarations in place if the receiving side expects a fixed sequence.
    ''' </summary>
    Private printasField As String

    Private companynameField As String

    ''' <summary>
    ''' taxable is a string, not a Boolean, so the exact text the caller gives is what is sent. No
    ''' conversion or check happens here.
    ''' </summary>
    Private taxableField As String

    Private taxgroupField As String

    Private prefixField As String

    ''' <summary>
    ''' Name parts are separate elements. The class never builds printas from firstname and
    ''' lastname, so each must be set on its own if wanted.
    ''' </summary>
    Private firstnameField As String

    Private lastnameField As String

    Private initialField As String

    ''' <summary>
    ''' Each contact field here is independent. Setting one to "" sends an empty element, while
    ''' Nothing leaves that element out altogether; for example, phone1 = "" and phone2 = Nothing
    ''' write a phone1 element and no phone2 element.
    ''' </summary>
    Private phone1Field As String

    Private phone2Field As String

    Private cellphoneField As String

    Private pagerField As String

    Private faxField As String

    Private email1Field As String

    Private email2Field As String

    Private url1Field As String

    Private url2Field As String

    ''' <summary>
    ''' status is free text. Nothing here limits it to particular values.
    ''' </summary>
    Private statusField As String

    ''' <summary>
    ''' When Nothing, no mailaddress element is written. When set, that object's own public members
    ''' are nested inside it.
    ''' </summary>
    Private mailaddressField As mailaddress

    Private taxidField As String

    ''' <summary>
    ''' contactname is the only string here marked XmlAttribute, so it appears on the update_contact
    ''' start tag rather than as a child. A Nothing value drops the attribute.
    ''' </summary>
    Private contactnameField As String

    ''' <summary>
    ''' Starts at false, the same as its DefaultValue, so set_nulls is written only after the caller
    ''' assigns another member of update_contactSet_nulls.
    ''' </summary>
    Private set_nullsField As update_contactSet_nulls = update_contactSet_nulls.false

    ''' <summary>
    ''' Same rule as set_nulls: while it equals false, the serializer leaves the externalkey
    ''' attribute off.
    ''' </summary>
    Private externalkeyField As update_contactExternalkey = update_contactExternalkey.false

    '''<remarks/>
    Public Property printas As String
        Get
            Return Me.printasField
        End Get
        Set(value As String)
            Me.printasField = value
        End Set
    End Property

    '''<remarks/>
    Public Property companyname As String
        Get
            Return Me.companynameField
        End Get
        Set(value As String)
            Me.companynameField = value
        End Set
    End Property

    '''<remarks/>
    Public Property taxable As String
        Get
            Return Me.taxableField
        End Get
        Set(value As String)
            Me.taxableField = value
        End Set
    End Property

    '''<remarks/>
    Public Property taxgroup As String
        Get
            Return Me.taxgroupField
        End Get
        Set(value As String)
            Me.taxgroupField = value
        End Set
    End Property

    '''<remarks/>
    Public Property prefix As String
        Get
            Return Me.prefixField
        End Get
        Set(value As String)
            Me.prefixField = value
        End Set
    End Property

    '''<remarks/>
    Public Property firstname As String
        Get
            Return Me.firstnameField
        End Get
        Set(value As String)
            Me.firstnameField = value
        End Set
    End Property

    '''<remarks/>
    Public Property lastname As String
        Get
            Return Me.lastnameField
        End Get
        Set(value As String)
            Me.lastnameField = value
        End Set
    End Property

    '''<remarks/>
    Public Property initial As String
        Get
            Return Me.initialField
        End Get
        Set(value As String)
            Me.initialField = value
        End Set
    End Property

    '''<remarks/>
    Public Property phone1 As String
        Get
            Return Me.phone1Field
        End Get
        Set(value As String)
            Me.phone1Field = value
        End Set
    End Property

    '''<remarks/>
    Public Property phone2 As String
        Get
            Return Me.phone2Field
        End Get
        Set(value As String)
            Me.phone2Field = value
        End Set
    End Property

    '''<remarks/>
    Public Property cellphone As String
        Get
            Return Me.cellphoneField
        End Get
        Set(value As String)
            Me.cellphoneField = value
        End Set
    End Property

    '''<remarks/>
    Public Property pager As String
        Get
            Return Me.pagerField
        End Get
        Set(value As String)
            Me.pagerField = value
        End Set
    End Property

    '''<remarks/>
    Public Property fax As String
        Get
            Return Me.faxField
        End Get
        Set(value As String)
            Me.faxField = value
        End Set
    End Property

    '''<remarks/>
    Public Property email1 As String
        Get
            Return Me.email1Field
        End Get
        Set(value As String)
            Me.email1Field = value
        End Set
    End Property

    '''<remarks/>
    Public Property email2 As String
        Get
            Return Me.email2Field
        End Get
        Set(value As String)
            Me.email2Field = value
        End Set
    End Property

    '''<remarks/>
    Public Property url1 As String
        Get
            Return Me.url1Field
        End Get
        Set(value As String)
            Me.url1Field = value
        End Set
    End Property

    '''<remarks/>
    Public Property url2 As String
        Get
            Return Me.url2Field
        End Get
        Set(value As String)
            Me.url2Field = value
        End Set
    End Property

    '''<remarks/>
    Public Property status As String
        Get
            Return Me.statusField
        End Get
        Set(value As String)
            Me.statusField = value
        End Set
    End Property

    '''<remarks/>
    Public Property mailaddress As mailaddress
        Get
            Return Me.mailaddressField
        End Get
        Set(value As mailaddress)
            Me.mailaddressField = value
        End Set
    End Property

    '''<remarks/>
    Public Property taxid As String
        Get
            Return Me.taxidField
        End Get
        Set(value As String)
            Me.taxidField = value
        End Set
    End Property

    '''<remarks/>
    <XmlAttribute()>
    Public Property contactname As String
        Get
            Return Me.contactnameField
        End Get
        Set(value As String)
            Me.contactnameField = value
        End Set
    End Property

    '''<remarks/>
    <XmlAttribute()>
    <System.ComponentModel.DefaultValueAttribute(update_contactSet_nulls.false)>
    Public Property set_nulls As update_contactSet_nulls
        Get
            Return Me.set_nullsField
        End Get
        Set(value As update_contactSet_nulls)
            Me.set_nullsField = value
        End Set
    End Property

    '''<remarks/>
    <XmlAttribute()>
    <System.ComponentModel.DefaultValueAttribute(update_contactExternalkey.false)>
    Public Property externalkey As update_contactExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set(value As update_contactExternalkey)
            Me.externalkeyField = value
        End Set
    End Property
End Class
End Namespace
