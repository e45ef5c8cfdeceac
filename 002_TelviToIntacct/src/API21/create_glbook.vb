' Carries the settings of one create_glbook request for XmlSerializer. Every property except
' ignoreduplicates is written as a child element named after the property, and ignoreduplicates is
' written as an attribute of the root. Members such as bookcontact, budgetheader and department
' hold objects of their own types, and each is nested as a child element containing whatever that
' type exposes. Members left at Nothing are omitted, so a book can be sent with only the fields a
' caller fills in. Nothing here requires any field to be set.
Imports System.Xml.Serialization

Namespace API21
<Serializable()>
<System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929")>
<System.Diagnostics.DebuggerStepThrough()>
<System.ComponentModel.DesignerCategory("code")>
<XmlType(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1")>
<XmlRoot([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)>
Public Class create_glbook

    Private bookidField As String

    Private descriptionField As String

    Private currencyField As String

    ''' <summary>
    ''' Holds a bookcontact object. When it is Nothing, the whole bookcontact element is left out
    ''' rather than written empty.
    ''' </summary>
    Private bookcontactField As bookcontact

    Private ctanetassetacctField As ctanetassetacct

    Private ctanetincomeacctField As ctanetincomeacct

    Private bookstatjournalField As bookstatjournal

    Private budgetheaderField As budgetheader

    ''' <summary>
    ''' Uses the same department class defined in this namespace. Its constructor sets title,
    ''' parentid, supervisorid, whenmodified and status to empty strings. A department assigned here
    ''' therefore always writes those five as empty child elements, even when the caller set only
    ''' departmentid.
    ''' </summary>
    Private departmentField As department

    ''' <summary>
    ''' The string members from exchratetype through autoelimination are sent exactly as the caller
    ''' gives them. This class does not limit them to any set of allowed values.
    ''' </summary>
    Private exchratetypeField As String

    Private bstranmethodField As String

    Private istranmethodField As String

    Private eenameField As String

    Private autoeliminationField As String

    ''' <summary>
    ''' The false default matches the DefaultValue on ignoreduplicates, so the attribute stays out
    ''' of the XML unless it is changed.
    ''' </summary>
    Private ignoreduplicatesField As create_glbookIgnoreduplicates = create_glbookIgnoreduplicates.false

    '''<remarks/>
    Public Property bookid As String
        Get
            Return Me.bookidField
        End Get
        Set(value As String)
            Me.bookidField = value
        End Set
    End Property

    '''<remarks/>
    Public Property description As String
        Get
            Return Me.descriptionField
        End Get
        Set(value As String)
            Me.descriptionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property currency As String
        Get
            Return Me.currencyField
        End Get
        Set(value As String)
            Me.currencyField = value
        End Set
    End Property

    '''<remarks/>
    Public Property bookcontact As bookcontact
        Get
            Return Me.bookcontactField
        End Get
        Set(value As bookcontact)
            Me.bookcontactField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ctanetassetacct As ctanetassetacct
        Get
            Return Me.ctanetassetacctField
        End Get
        Set(value As ctanetassetacct)
            Me.ctanetassetacctField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ctanetincomeacct As ctanetincomeacct
        Get
            Return Me.ctanetincomeacctField
        End Get
        Set(value As ctanetincomeacct)
            Me.ctanetincomeacctField = value
        End Set
    End Property

    '''<remarks/>
    Public Property bookstatjournal As bookstatjournal
        Get
            Return Me.bookstatjournalField
        End Get
        Set(value As bookstatjournal)
            Me.bookstatjournalField = value
        End Set
    End Property

    '''<remarks/>
    Public Property budgetheader As budgetheader
        Get
            Return Me.budgetheaderField
        End Get
        Set(value As budgetheader)
            Me.budgetheaderField = value
        End Set
    End Property

    '''<remarks/>
    Public Property department As department
        Get
            Return Me.departmentField
        End Get
        Set(value As department)
            Me.departmentField = value
        End Set
    End Property

    '''<remarks/>
    Public Property exchratetype As String
        Get
            Return Me.exchratetypeField
        End Get
        Set(value As String)
            Me.exchratetypeField = value
        End Set
    End Property

    '''<remarks/>
    Public Property bstranmethod As String
        Get
            Return Me.bstranmethodField
        End Get
        Set(value As String)
            Me.bstranmethodField = value
        End Set
    End Property

    '''<remarks/>
    Public Property istranmethod As String
        Get
            Return Me.istranmethodField
        End Get
        Set(value As String)
            Me.istranmethodField = value
        End Set
    End Property

    '''<remarks/>
    Public Property eename As String
        Get
            Return Me.eenameField
        End Get
        Set(value As String)
            Me.eenameField = value
        End Set
    End Property

    '''<remarks/>
    Public Property autoelimination As String
        Get
            Return Me.autoeliminationField
        End Get
        Set(value As String)
            Me.autoeliminationField = value
        End Set
    End Property

    '''<remarks/>
    <XmlAttribute()>
    <System.ComponentModel.DefaultValueAttribute(create_glbookIgnoreduplicates.false)>
    Public Property ignoreduplicates As create_glbookIgnoreduplicates
        Get
            Return Me.ignoreduplicatesField
        End Get
        Set(value As create_glbookIgnoreduplicates)
            Me.ignoreduplicatesField = value
        End Set
    End Property
End Class
End Namespace
