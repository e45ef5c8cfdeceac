' Models a contact record for XML exchange: names, tax settings, phone numbers, email and web
' addresses, status, a nested mailing address and a tax id. Each of these is written as a child
' element of contact. The type is used on its own and as one of the two forms billto can carry.
' Every value is text except mailaddress, which nests its own element. Nothing here enforces
' formats or required fields, so those rules are not checked by this type.
Imports System.Xml.Serialization

Namespace API21


<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Partial Public Class contact
    
    ''' <summary>
    ''' XmlSerializer writes these children in member order. Moving a property therefore changes
    ''' where its element appears in the contact XML, which matters wherever a fixed element
    ''' sequence is expected.
    ''' </summary>
    Private contactnameField As String
    
    Private printasField As String
    
    ''' <summary>
    ''' A flag kept as text, so whatever literal the caller chooses, such as true or false, is
    ''' written unchanged.
    ''' </summary>
    Private taxableField As String
    
    Private companynameField As String
    
    Private taxgroupField As String
    
    ''' <summary>
    ''' prefix, firstname, lastname and initial are stored separately. Nothing here derives printas
    ''' or contactname from them, so the caller must keep these fields consistent.
    ''' </summary>
    Private prefixField As String
    
    Private firstnameField As String
    
    Private lastnameField As String
    
    Private initialField As String
    
    ''' <summary>
    ''' The phone fields (phone1, phone2, cellphone, pager and fax) are free text with no number
    ''' formatting. Any that are unused can stay Nothing and are then left out.
    ''' </summary>
    Private phone1Field As String
    
    Private phone2Field As String
    
    Private cellphoneField As String
    
    Private pagerField As String
    
    Private faxField As String
    
    ''' <summary>
    ''' The email and url fields are stored as plain strings and are not syntax-checked before
    ''' serialization.
    ''' </summary>
    Private email1Field As String
    
    Private email2Field As String
    
    Private url1Field As String
    
    Private url2Field As String
    
    ''' <summary>
    ''' status is plain text; no list of allowed values is enforced by this class.
    ''' </summary>
    Private statusField As String
    
    ''' <summary>
    ''' Nested mailing address object. If it is Nothing, the mailaddress element is omitted
    ''' entirely. If it is set, its own children are written inside a mailaddress element.
    ''' </summary>
    Private mailaddressField As mailaddress
    
    ''' <summary>
    ''' taxid is written last among the children. Like the other strings, it is passed through
    ''' without validation.
    ''' </summary>
    Private taxidField As String
    
    Public Property contactname() As String
        Get
            Return Me.contactnameField
        End Get
        Set
            Me.contactnameField = value
        End Set
    End Property
    
    Public Property printas() As String
        Get
            Return Me.printasField
        End Get
        Set
            Me.printasField = value
        End Set
    End Property
    
    Public Property taxable() As String
        Get
            Return Me.taxableField
        End Get
        Set
            Me.taxableField = value
        End Set
    End Property
    
    Public Property companyname() As String
        Get
            Return Me.companynameField
        End Get
        Set
            Me.companynameField = value
        End Set
    End Property
    
    Public Property taxgroup() As String
        Get
            Return Me.taxgroupField
        End Get
        Set
            Me.taxgroupField = value
        End Set
    End Property
    
    Public Property prefix() As String
        Get
            Return Me.prefixField
        End Get
        Set
            Me.prefixField = value
        End Set
    End Property
    
    Public Property firstname() As String
        Get
            Return Me.firstnameField
        End Get
        Set
            Me.firstnameField = value
        End Set
    End Property
    
    Public Property lastname() As String
        Get
            Return Me.lastnameField
        End Get
        Set
            Me.lastnameField = value
        End Set
    End Property
    
    Public Property initial() As String
        Get
            Return Me.initialField
        End Get
        Set
            Me.initialField = value
        End Set
    End Property
    
    Public Property phone1() As String
        Get
            Return Me.phone1Field
        End Get
        Set
            Me.phone1Field = value
        End Set
    End Property
    
    Public Property phone2() As String
        Get
            Return Me.phone2Field
        End Get
        Set
            Me.phone2Field = value
        End Set
    End Property
    
    Public Property cellphone() As String
        Get
            Return Me.cellphoneField
        End Get
        Set
            Me.cellphoneField = value
        End Set
    End Property
    
    Public Property pager() As String
        Get
            Return Me.pagerField
        End Get
        Set
            Me.pagerField = value
        End Set
    End Property
    
    Public Property fax() As String
        Get
            Return Me.faxField
        End Get
        Set
            Me.faxField = value
        End Set
    End Property
    
    Public Property email1() As String
        Get
            Return Me.email1Field
        End Get
        Set
            Me.email1Field = value
        End Set
    End Property
    
    Public Property email2() As String
        Get
            Return Me.email2Field
        End Get
        Set
            Me.email2Field = value
        End Set
    End Property
    
    Public Property url1() As String
        Get
            Return Me.url1Field
        End Get
        Set
            Me.url1Field = value
        End Set
    End Property
    
    Public Property url2() As String
        Get
            Return Me.url2Field
        End Get
        Set
            Me.url2Field = value
        End Set
    End Property
    
    Public Property status() As String
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
    
    Public Property mailaddress() As mailaddress
        Get
            Return Me.mailaddressField
        End Get
        Set
            Me.mailaddressField = value
        End Set
    End Property
    
    Public Property taxid() As String
        Get
            Return Me.taxidField
        End Get
        Set
            Me.taxidField = value
        End Set
    End Property
End Class

End Namespace
