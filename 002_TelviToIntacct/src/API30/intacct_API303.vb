' Three classes here map a nested XML fragment onto objects for XmlSerializer. A billto element
' holds either a contact or a contactname child. A contact holds its detail elements and an
' optional mailaddress, which holds the postal elements. Each property only reads or writes a
' private backing field, with no checks, so whatever callers assign is what gets serialized.
' Option Strict Off lets this file use implicit narrowing conversions and late binding.
Option Strict Off
Imports WelviNo

Imports System.Xml
Imports System.Xml.Serialization
Imports TelviTo.Intacct.API30

Imports Belbenix_Globals
Namespace API30
#Region "Contact"
	''' <summary>
	''' The empty root namespace and IsNullable False let a billto be serialized as a document root
	''' with no namespace and no xsi:nil form. DebuggerStepThrough makes the debugger step over
	''' these accessors.
	''' </summary>
	<System.Serializable(),
		System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929"),
		System.Diagnostics.DebuggerStepThrough(),
		System.ComponentModel.DesignerCategory("code"),
		System.Xml.Serialization.XmlType(AnonymousType:=True),
		System.Xml.Serialization.XmlRoot([Namespace]:="", IsNullable:=False)>
	Public Class billto

	''' <summary>
	''' This is typed Object because it holds one of two element types. The attributes on Item
	''' decide which one it is.
	''' </summary>
	Private itemField As Object

	''' <summary>
	''' XmlSerializer picks the element name from the runtime type. A contact instance is written as
	''' &lt;contact&gt; and a contactname instance as &lt;contactname&gt;, and reading maps each
	''' name back to its type. Assigning an object of any other type makes serialization throw. A
	''' Nothing value writes no child element.
	''' </summary>
	<System.Xml.Serialization.XmlElementAttribute("contact", GetType(contact)),
		XmlElementAttribute("contactname", GetType(contactname))>
	Public Property Item() As Object
		Get
			Return itemField
		End Get
		Set(value As Object)
			itemField = value
		End Set
	End Property
	End Class
	''' <summary>
	''' This is a flat record in which each property becomes a child element named after the
	''' property. Properties left as Nothing are omitted from the output, so callers only set the
	''' fields they need.
	''' </summary>
	<System.Serializable(),
		System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929"),
		System.Diagnostics.DebuggerStepThrough(),
		System.ComponentModel.DesignerCategory("code"),
		System.Xml.Serialization.XmlType(AnonymousType:=True),
		System.Xml.Serialization.XmlRoot([Namespace]:="", IsNullable:=False)>
	Public Class contact
		''' <summary>
		''' Every field in this class is a reference to its own element type rather than a string.
		''' Callers must create those objects before they assign them.
		''' </summary>
		Private contactnameField As contactname

	Private printasField As printas

	Private taxableField As taxable

	Private companynameField As companyname

	Private taxgroupField As taxgroup

	Private prefixField As prefix

	Private firstnameField As firstname

	Private lastnameField As lastname

	Private initialField As initial

	Private phone1Field As phone1

	Private phone2Field As phone2

	Private cellphoneField As cellphone

	Private pagerField As pager

	Private faxField As fax

	Private email1Field As email1

	Private email2Field As email2

	Private url1Field As url1

	Private url2Field As url2

	Private statusField As status

	Public Property contactname() As contactname
		Get
			Return Me.contactnameField
		End Get
		Set(value As contactname)
			Me.contactnameField = value
		End Set
	End Property
	Public Property printas() As printas
		Get
			Return Me.printasField
		End Get
		Set(value As printas)
			Me.printasField = value
		End Set
	End Property

	Public Property taxable() As taxable
		Get
			Return Me.taxableField
		End Get
		Set(value As taxable)
			Me.taxableField = value
		End Set
	End Property

	Public Property companyname() As companyname
		Get
			Return Me.companynameField
		End Get
		Set(value As companyname)
			Me.companynameField = value
		End Set
	End Property

	Public Property taxgroup() As taxgroup
		Get
			Return Me.taxgroupField
		End Get
		Set(value As taxgroup)
			Me.taxgroupField = value
		End Set
	End Property

	Public Property prefix() As prefix
		Get
			Return Me.prefixField
		End Get
		Set(value As prefix)
			Me.prefixField = value
		End Set
	End Property

	Public Property firstname() As firstname
		Get
			Return Me.firstnameField
		End Get
		Set(value As firstname)
			Me.firstnameField = value
		End Set
	End Property

	Public Property lastname() As lastname
		Get
			Return Me.lastnameField
		End Get
		Set(value As lastname)
			Me.lastnameField = value
		End Set
	End Property

	Public Property initial() As initial
		Get
			Return Me.initialField
		End Get
		Set(value As initial)
			Me.initialField = value
		End Set
	End Property

	Public Property phone1() As phone1
		Get
			Return Me.phone1Field
		End Get
		Set(value As phone1)
			Me.phone1Field = value
		End Set
	End Property

	Public Property phone2() As phone2
		Get
			Return Me.phone2Field
		End Get
		Set(value As phone2)
			Me.phone2Field = value
		End Set
	End Property

	Public Property cellphone() As cellphone
		Get
			Return Me.cellphoneField
		End Get
		Set(value As cellphone)
			Me.cellphoneField = value
		End Set
	End Property

	Public Property pager() As pager
		Get
			Return Me.pagerField
		End Get
		Set(value As pager)
			Me.pagerField = value
		End Set
	End Property

	Public Property fax() As fax
		Get
			Return Me.faxField
		End Get
		Set(value As fax)
			Me.faxField = value
		End Set
	End Property

	Public Property email1() As email1
		Get
			Return Me.email1Field
		End Get
		Set(value As email1)
			Me.email1Field = value
		End Set
	End Property

	Public Property email2() As email2
		Get
			Return Me.email2Field
		End Get
		Set(value As email2)
			Me.email2Field = value
		End Set
	End Property

	Public Property url1() As url1
		Get
			Return Me.url1Field
		End Get
		Set(value As url1)
			Me.url1Field = value
		End Set
	End Property

	Public Property url2() As url2
		Get
			Return Me.url2Field
		End Get
		Set(value As url2)
			Me.url2Field = value
		End Set
	End Property

	Public Property status() As status
		Get
			Return Me.statusField
		End Get
		Set(value As status)
			Me.statusField = value
		End Set
	End Property
	''' <summary>
	''' Dim at class level declares a Private field, just like the others. It is kept beside its
	''' property, after the rest, rather than in the field block above.
	''' </summary>
	Dim mailaddressField As mailaddress
	''' <summary>
	''' This property nests a complete mailaddress element inside contact. Like the other members,
	''' it is omitted when it is Nothing.
	''' </summary>
	Public Property mailaddress() As mailaddress
		Get
			Return Me.mailaddressField
		End Get
		Set(value As mailaddress)
			Me.mailaddressField = value
		End Set
	End Property

End Class
	''' <summary>
	''' This has the same root and anonymous-type settings as contact, so it can be serialized on
	''' its own or as the child of a contact.
	''' </summary>
	<System.Serializable(),
		System.CodeDom.Compiler.GeneratedCode("xsd", "4.0.30319.17929"),
		System.Diagnostics.DebuggerStepThrough(),
		System.ComponentModel.DesignerCategory("code"),
		System.Xml.Serialization.XmlType(AnonymousType:=True),
		System.Xml.Serialization.XmlRoot([Namespace]:="", IsNullable:=False)>
	Public Class mailaddress

	''' <summary>
	''' These seven fields back the postal child elements. None is required by this class, and any
	''' left as Nothing is left out of the XML.
	''' </summary>
	Private address1Field As address1

	Private address2Field As address2

	Private cityField As city

	Private stateField As state

	Private zipField As zip

	Private countryField As country

	Private isocountrycodeField As isocountrycode


	Public Property address1() As address1
		Get
			Return Me.address1Field
		End Get
		Set(value As address1)
			Me.address1Field = value
		End Set
	End Property

	Public Property address2() As address2
		Get
			Return Me.address2Field
		End Get
		Set(value As address2)
			Me.address2Field = value
		End Set
	End Property

	Public Property city() As city
		Get
			Return Me.cityField
		End Get
		Set(value As city)
			Me.cityField = value
		End Set
	End Property

	Public Property state() As state
		Get
			Return Me.stateField
		End Get
		Set(value As state)
			Me.stateField = value
		End Set
	End Property

	Public Property zip() As zip
		Get
			Return Me.zipField
		End Get
		Set(value As zip)
			Me.zipField = value
		End Set
	End Property

	Public Property country() As country
		Get
			Return Me.countryField
		End Get
		Set(value As country)
			Me.countryField = value
		End Set
	End Property

	''' <summary>
	''' This is stored separately from country, and nothing here keeps the two values consistent
	''' with each other.
	''' </summary>
	Public Property isocountrycode() As isocountrycode
		Get
			Return Me.isocountrycodeField
		End Get
		Set(value As isocountrycode)
			Me.isocountrycodeField = value
		End Set
	End Property

End Class
#End Region

End Namespace
