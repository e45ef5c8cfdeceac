' Holds the values for one update_project element. key, set_nulls and externalkey are attributes
' of the root, and every other property becomes a child element. The child properties mirror
' create_project one for one, including the nested projectresources array and customfields, so the
' two classes usually change together. Properties are bare get/set over private fields with no
' checks. The two flag attributes start at false and are written only when a caller changes them.
Imports System.Xml.Serialization

Namespace API30
	
	''' <summary>
	''' Because no element name is given, the class name itself is the root tag, in no namespace,
	''' and each property name becomes a child tag, so renames alter the XML.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
	 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
	Public Class update_project
		
		Private projectidField As projectid
		
		Private nameField As name
		
		Private descriptionField As description
		
		Private parentidField As parentid
		
		Private projectcategoryField As projectcategory
		
		Private projecttypeField As projecttype
		
		Private projectstatusField As projectstatus
		
		''' <summary>
		''' customerid, managerid, custuserid and salescontactid are each stored as given; none is
		''' looked up or compared with another here.
		''' </summary>
		Private customeridField As customerid
		
		Private manageridField As managerid
		
		Private custuseridField As custuserid
		
		Private salescontactidField As salescontactid
		
		''' <summary>
		''' begindate and enddate are held separately, and no check orders them, so an end before
		''' the beginning is serialized unchanged.
		''' </summary>
		Private begindateField As begindate
		
		Private enddateField As enddate
		
		Private departmentidField As departmentid
		
		Private locationidField As locationid
		
		Private currencyField As currency
		
		Private billingtypeField As billingtype
		
		Private termnameField As termname
		
		Private billtoField As billto
		
		Private shiptoField As shipto
		
		Private contactinfoField As contactinfo
		
		Private sonumberField As sonumber
		
		Private ponumberField As ponumber
		
		''' <summary>
		''' Held as the poamount type rather than a number, so this class performs no arithmetic or
		''' range check on it.
		''' </summary>
		Private poamountField As poamount
		
		Private pqnumberField As pqnumber
		
		Private userrestrictionsField As userrestrictions
		
		''' <summary>
		''' status and projectstatus are distinct elements in distinct fields; assigning one leaves
		''' the other as it was.
		''' </summary>
		Private statusField As status
		
		''' <summary>
		''' Jagged array: each inner array is one group, which the attribute on projectresources
		''' writes as a single projectresource element.
		''' </summary>
		Private projectresourcesField()() As projectresource
		
		Private customfieldsField() As customfield
		
		''' <summary>
		''' A plain String written as an attribute of update_project rather than as a child element;
		''' a Nothing value leaves the attribute out.
		''' </summary>
		Private keyField As String
		
		''' <summary>
		''' Initialised to false so it agrees with the DefaultValue on set_nulls. With the two in
		''' step, an untouched instance writes no set_nulls attribute.
		''' </summary>
		Private set_nullsField As update_projectSet_nulls = update_projectSet_nulls.[false]
		
		''' <summary>
		''' Initialised to false to match the DefaultValue on externalkey, so a new instance leaves
		''' that attribute out.
		''' </summary>
		Private externalkeyField As update_projectExternalkey = update_projectExternalkey.[false]
		
		Public Property projectid() As projectid
			Get
				Return Me.projectidField
			End Get
			Set
				Me.projectidField = value
			End Set
		End Property
		
		Public Property name() As name
			Get
				Return Me.nameField
			End Get
			Set
				Me.nameField = value
			End Set
		End Property
		
		Public Property description() As description
			Get
				Return Me.descriptionField
			End Get
			Set
				Me.descriptionField = value
			End Set
		End Property
		
		Public Property parentid() As parentid
			Get
				Return Me.parentidField
			End Get
			Set
				Me.parentidField = value
			End Set
		End Property
		
		Public Property projectcategory() As projectcategory
			Get
				Return Me.projectcategoryField
			End Get
			Set
				Me.projectcategoryField = value
			End Set
		End Property
		
		Public Property projecttype() As projecttype
			Get
				Return Me.projecttypeField
			End Get
			Set
				Me.projecttypeField = value
			End Set
		End Property
		
		Public Property projectstatus() As projectstatus
			Get
				Return Me.projectstatusField
			End Get
			Set
				Me.projectstatusField = value
			End Set
		End Property
		
		Public Property customerid() As customerid
			Get
				Return Me.customeridField
			End Get
			Set
				Me.customeridField = value
			End Set
		End Property
		
		Public Property managerid() As managerid
			Get
				Return Me.manageridField
			End Get
			Set
				Me.manageridField = value
			End Set
		End Property
		
		Public Property custuserid() As custuserid
			Get
				Return Me.custuseridField
			End Get
			Set
				Me.custuseridField = value
			End Set
		End Property
		
		Public Property salescontactid() As salescontactid
			Get
				Return Me.salescontactidField
			End Get
			Set
				Me.salescontactidField = value
			End Set
		End Property
		
		Public Property begindate() As begindate
			Get
				Return Me.begindateField
			End Get
			Set
				Me.begindateField = value
			End Set
		End Property
		
		Public Property enddate() As enddate
			Get
				Return Me.enddateField
			End Get
			Set
				Me.enddateField = value
			End Set
		End Property
		
		Public Property departmentid() As departmentid
			Get
				Return Me.departmentidField
			End Get
			Set
				Me.departmentidField = value
			End Set
		End Property
		
		Public Property locationid() As locationid
			Get
				Return Me.locationidField
			End Get
			Set
				Me.locationidField = value
			End Set
		End Property
		
		Public Property currency() As currency
			Get
				Return Me.currencyField
			End Get
			Set
				Me.currencyField = value
			End Set
		End Property
		
		Public Property billingtype() As billingtype
			Get
				Return Me.billingtypeField
			End Get
			Set
				Me.billingtypeField = value
			End Set
		End Property
		
		Public Property termname() As termname
			Get
				Return Me.termnameField
			End Get
			Set
				Me.termnameField = value
			End Set
		End Property
		
		Public Property billto() As billto
			Get
				Return Me.billtoField
			End Get
			Set
				Me.billtoField = value
			End Set
		End Property
		
		Public Property shipto() As shipto
			Get
				Return Me.shiptoField
			End Get
			Set
				Me.shiptoField = value
			End Set
		End Property
		
		Public Property contactinfo() As contactinfo
			Get
				Return Me.contactinfoField
			End Get
			Set
				Me.contactinfoField = value
			End Set
		End Property
		
		Public Property sonumber() As sonumber
			Get
				Return Me.sonumberField
			End Get
			Set
				Me.sonumberField = value
			End Set
		End Property
		
		Public Property ponumber() As ponumber
			Get
				Return Me.ponumberField
			End Get
			Set
				Me.ponumberField = value
			End Set
		End Property
		
		Public Property poamount() As poamount
			Get
				Return Me.poamountField
			End Get
			Set
				Me.poamountField = value
			End Set
		End Property
		
		Public Property pqnumber() As pqnumber
			Get
				Return Me.pqnumberField
			End Get
			Set
				Me.pqnumberField = value
			End Set
		End Property
		
		Public Property userrestrictions() As userrestrictions
			Get
				Return Me.userrestrictionsField
			End Get
			Set
				Me.userrestrictionsField = value
			End Set
		End Property
		
		Public Property status() As status
			Get
				Return Me.statusField
			End Get
			Set
				Me.statusField = value
			End Set
		End Property
		
		''' <summary>
		''' The outer array becomes a projectresources wrapper element, and each inner
		''' projectresource() array becomes one projectresource child. A Nothing outer array drops
		''' the wrapper.
		''' </summary>
		<System.Xml.Serialization.XmlArrayItemAttribute("projectresource", GetType(projectresource()), IsNullable:=false)>  _
		Public Property projectresources() As projectresource()()
			Get
				Return Me.projectresourcesField
			End Get
			Set
				Me.projectresourcesField = value
			End Set
		End Property
		
		''' <summary>
		''' Written as a customfields wrapper with one customfield element per entry, and entries
		''' are never marked xsi:nil because IsNullable is false.
		''' </summary>
		<System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
		Public Property customfields() As customfield()
			Get
				Return Me.customfieldsField
			End Get
			Set
				Me.customfieldsField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlAttributeAttribute()>  _
		Public Property key() As String
			Get
				Return Me.keyField
			End Get
			Set
				Me.keyField = value
			End Set
		End Property
		
		''' <summary>
		''' XmlSerializer skips an attribute whose value equals its DefaultValue. set_nulls is
		''' therefore written only when set to something other than false, and on reading a missing
		''' attribute leaves false.
		''' </summary>
		<System.ComponentModel.DefaultValueAttribute(update_projectSet_nulls.[false]),  _
		 System.Xml.Serialization.XmlAttributeAttribute()>  _
		Public Property set_nulls() As update_projectSet_nulls
			Get
				Return Me.set_nullsField
			End Get
			Set
				Me.set_nullsField = value
			End Set
		End Property
		
		''' <summary>
		''' Behaves like set_nulls: written only when changed from false, and read back as false
		''' when absent.
		''' </summary>
		<System.ComponentModel.DefaultValueAttribute(update_projectExternalkey.[false]),  _
		 System.Xml.Serialization.XmlAttributeAttribute()>  _
		Public Property externalkey() As update_projectExternalkey
			Get
				Return Me.externalkeyField
			End Get
			Set
				Me.externalkeyField = value
			End Set
		End Property
	End Class
	
End Namespace
