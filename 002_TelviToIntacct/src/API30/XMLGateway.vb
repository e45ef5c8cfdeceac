' Defines the enumerations that give XML request elements a fixed set of allowed text values, for
' use with the .NET XmlSerializer. Most are two-member true/false switches named after an
' operation and object, such as the update_ and delete_ flags. The others list the object names a
' get or get_list request may name, a logical and/or operator, and an asc/desc sort order.
' XmlSerializer writes and reads each value by its member name, so the spelling and case of every
' member is the XML text itself. Numeric values come only from member order, so reordering changes
' stored integers and defaults but not the XML.
Imports WelviNo


Namespace API30
#Region " Intacct 3.0 Definitions "

	''' <summary>
	''' These three attributes repeat on every enum below. Serializable allows runtime
	''' serialization. XmlType with AnonymousType set to true tells XmlSerializer that the type has
	''' no named schema type of its own, so it only appears through a property or field of an
	''' enclosing serializable class.
	''' </summary>
	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum delete_locationExternalkey
		''' <summary>
		''' The square brackets escape the Visual Basic keyword, so the member name is literally
		''' true and XmlSerializer emits the text "true". As the first member its value is 0, so a
		''' field of this type that is never assigned holds [true], not [false].
		''' </summary>
		[true]
		''' <summary>
		''' [false] has the value 1. On deserialization XmlSerializer matches names exactly, so text
		''' such as "True", "FALSE" or "1" is not accepted and deserialization fails instead of
		''' falling back to a default.
		''' </summary>
		[false]
	End Enum

	''' <summary>
	''' The name ends in External rather than Externalkey, as does the sotransaction delete enum
	''' further down, so a search on the longer suffix will not find these two.
	''' </summary>
	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum delete_potransactionExternal
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum delete_projectExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum delete_recurringgltransactionExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum delete_recurringstatgltransExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum delete_savingsaccountExternalkey
		[true]
		[false]
	End Enum

	''' <summary>
	''' Same two literals as the other delete flags. Only the enum name differs, and that name is
	''' what a containing class refers to.
	''' </summary>
	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum delete_sotransactionExternal
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum delete_statglaccountExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum delete_statjournalExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum delete_territoryExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum delete_vendorExternalkey
		[true]
		[false]
	End Enum

	''' <summary>
	''' The describe and get flags below follow the same pattern: [true] is 0 and is the default,
	''' and [false] is 1.
	''' </summary>
	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum describeExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum getExternalkey
		[true]
		[false]
	End Enum

	''' <summary>
	''' Lists the object names a get request can name. Its ordinals are not shared with
	''' get_listObject: customer is 10 here (accountgroup 0 through class 9, then customer) but 22
	''' in get_listObject. Converting between the two must therefore go by name, through ToString
	''' and [Enum].Parse, never through the integer value.
	''' </summary>
	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum getObject
		''' <summary>
		''' First member, value 0, so an unassigned getObject field serializes as accountgroup.
		''' </summary>
		accountgroup
		apaccountlabel
		apterm
		araccountlabel
		arterm
		bankaccount
		bill
		contact
		project
		''' <summary>
		''' Bracketed because Class is a Visual Basic keyword. The member name and the XML text stay
		''' class.
		''' </summary>
		[class]
		customer
		customerachinfo
		customerchargecard
		customerbankaccount
		department
		employee
		expensetypes
		glaccount
		statglaccount
		icitem
		stkittransaction
		ictransaction
		invoice
		location
		locationentity
		''' <summary>
		''' The underscore is part of the XML text: the serialized value is company_info exactly.
		''' </summary>
		company_info
		trxcurrencies
		journal
		popricelist
		csnhistory
		locationgroup
		vsoepricelist
		potransaction
		pricelistitem
		productline
		''' <summary>
		''' recurbill, recurinvoice and the two recurring GL entries below appear in this enum but
		''' not in get_listObject. A value taken from here is not guaranteed to parse into the list
		''' enum.
		''' </summary>
		recurbill
		recurinvoice
		renewalmacro
		reportingperiod
		revrecschedule
		revrecscheduleentry
		sopricelist
		sotransaction
		recursotransaction
		recurringgltransaction
		recurringstatgltrans
		subscription
		territory
		vendor
		warehouse
		taxdetail
		taxschedule
		taxscheduledetail
		taxschedulemap
		appaymentrequest
		timesheet
		task
		projecttype
		projectstatus
		timetype
		allocation
		cctransaction
		''' <summary>
		''' Last member. New names appended here leave the earlier ordinals unchanged, while names
		''' inserted in the middle shift every later value.
		''' </summary>
		vsoeallocation
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum get_apadjustmentExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum get_aradjustmentExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum get_billExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum get_expensereportExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum get_invoiceExternalkey
		[true]
		[false]
	End Enum

	''' <summary>
	''' Lists the object names accepted by a get_list request. It overlaps getObject but is not the
	''' same set. Entries such as adjjournal, glentry and the batch objects exist only here, and the
	''' recurring bill and invoice entries exist only in getObject.
	''' </summary>
	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum get_listObject
		accountgroup
		''' <summary>
		''' adjjournal and statjournal come directly after accountgroup. Everything from
		''' apaccountlabel onward therefore sits at a different ordinal than in getObject, even
		''' where the two lists share a member.
		''' </summary>
		adjjournal
		statjournal
		apaccountlabel
		apadjustment
		apadjustmentbatch
		appayment
		apterm
		project
		''' <summary>
		''' Escaped keyword again, and it sits at ordinal 9 as it does in getObject. That match is a
		''' coincidence of position and does not hold for most neighbours.
		''' </summary>
		[class]
		araccountlabel
		aradjustment
		aradjustmentbatch
		arpayment
		arpaymentbatch
		arterm
		artransactiondef
		bankaccount
		bill
		billbatch
		contact
		custglgroup
		customer
		customerachinfo
		customerchargecard
		customerbankaccount
		customerppackage
		department
		employee
		expensereport
		expensereportbatch
		expensetypes
		glaccount
		statglaccount
		glbudget
		glbudgetitem
		glentry
		gltransaction
		icitem
		ictotal
		stkittransaction
		ictransaction
		ictransactiondef
		invoice
		invoicebatch
		itemglgroup
		journal
		location
		locationentity
		company_info
		trxcurrencies
		popricelist
		vsoepricelist
		vsoeitempricelist
		potransaction
		potransactiondef
		csnhistory
		locationgroup
		pricelistitem
		productline
		renewalmacro
		reportingperiod
		revrecschedule
		revrecscheduleentry
		revrectemplate
		sopricelist
		sotransaction
		recursotransaction
		sotransactiondef
		subscription
		territory
		uom
		vendglgroup
		vendor
		warehouse
		taxdetail
		taxschedule
		taxscheduledetail
		contacttaxgroup
		itemtaxgroup
		taxschedulemap
		''' <summary>
		''' smarteventlog and the totals entries just below have no getObject counterpart, so a
		''' parse by name into getObject throws for them.
		''' </summary>
		smarteventlog
		appaymentrequest
		icitemtotals
		itemtotal
		timesheet
		task
		projecttype
		projectstatus
		timetype
		allocation
		cctransaction
		revrecchangelog
		''' <summary>
		''' Last member of the list enum. Adding a value here does not add it to getObject, which
		''' must be kept in step separately if both requests should accept it.
		''' </summary>
		vsoeallocation
	End Enum

	''' <summary>
	''' A true/false switch for the get_list request. As with the other flag enums, [true] is 0 and
	''' is the value of an unassigned field.
	''' </summary>
	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum get_listShowprivate
		[true]
		[false]
	End Enum

	''' <summary>
	''' Carries the text and or or for a logical grouping element.
	''' </summary>
	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum logicalLogical_operator
		''' <summary>
		''' Bracketed because And is a Visual Basic keyword. With value 0 it is the default, so a
		''' grouping whose operator is never set is written as and.
		''' </summary>
		[and]
		''' <summary>
		''' Bracketed for the same reason. This member must be set explicitly to produce the text
		''' or.
		''' </summary>
		[or]
	End Enum

	''' <summary>
	''' The flag enum for an operation element, with the same two members and ordering as the
	''' others.
	''' </summary>
	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum operationTransaction
		[true]
		[false]
	End Enum

	''' <summary>
	''' Same true/false pair, here attached to a payment request item rather than a top-level
	''' operation.
	''' </summary>
	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum paymentrequestitemExternalkey
		[true]
		[false]
	End Enum

	''' <summary>
	''' Carries the text asc or desc for a sort field. Because asc is first and equals 0, an unset
	''' order serializes as ascending.
	''' </summary>
	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum sortfieldOrder
		''' <summary>
		''' asc is 0 and desc is 1. Any code that stores or compares the order as an integer depends
		''' on this order of members.
		''' </summary>
		asc
		desc
	End Enum

	''' <summary>
	''' From here the update_ enums mostly come in pairs per object, one ending in Externalkey and
	''' one in Set_nulls. Both hold the same two literals but are distinct types, so a value of one
	''' cannot be assigned to the other without conversion.
	''' </summary>
	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_apaccountlabelExternalkey
		[true]
		[false]
	End Enum

	''' <summary>
	''' The Set_nulls partner of the preceding enum. It is typed separately, so each flag can be
	''' left at its own default independently.
	''' </summary>
	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_apaccountlabelSet_nulls
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_apadjustmentExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_apadjustmentSet_nulls
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_araccountlabelExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_araccountlabelSet_nulls
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_aradjustmentExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_aradjustmentSet_nulls
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_billExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_billSet_nulls
		[true]
		[false]
	End Enum

	''' <summary>
	''' checkingaccount and savingsaccount have update pairs here, but of the two, only
	''' savingsaccount has a delete flag among the enums above.
	''' </summary>
	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_checkingaccountExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_checkingaccountSet_nulls
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_classExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_classSet_nulls
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_contactExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_contactSet_nulls
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_customerExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_customerSet_nulls
		[true]
		[false]
	End Enum

	''' <summary>
	''' customerachinfo, customerbankaccount and customerchargecard each have an Externalkey enum in
	''' this file without a Set_nulls partner.
	''' </summary>
	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_customerachinfoExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_customerbankaccountExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_customerchargecardExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_departmentExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_departmentSet_nulls
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_employeeExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_employeeSet_nulls
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_expensereportExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_expensereportSet_nulls
		[true]
		[false]
	End Enum

	''' <summary>
	''' Singular expensetype in this name, while both object lists use expensetypes. Code building
	''' names from one spelling will not match the other.
	''' </summary>
	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_expensetypeExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_glaccountExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_glaccountSet_nulls
		[true]
		[false]
	End Enum

	''' <summary>
	''' glbook has an update pair here but appears in neither object list, so it cannot be named
	''' through getObject or get_listObject.
	''' </summary>
	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_glbookExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_glbookSet_nulls
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_ictransactionExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_ictransactionSet_nulls
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_invoiceExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_invoiceSet_nulls
		[true]
		[false]
	End Enum

	''' <summary>
	''' journal has only the Externalkey enum among the update flags, unlike most neighbours.
	''' </summary>
	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_journalExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_locationExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_locationSet_nulls
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_potransactionExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_potransactionSet_nulls
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_projectExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_projectSet_nulls
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_savingsaccountExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_savingsaccountSet_nulls
		[true]
		[false]
	End Enum

	''' <summary>
	''' sotransaction is the only update object here with a third flag. The three enums share
	''' literal values but are separate types, so each field on the containing class takes its own
	''' one.
	''' </summary>
	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_sotransactionDisablevalidation
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_sotransactionExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_sotransactionSet_nulls
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_statglaccountExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_statglaccountSet_nulls
		[true]
		[false]
	End Enum

	''' <summary>
	''' taxdetail has only a Set_nulls enum among the update flags, the reverse of journal and
	''' territory, which have only Externalkey.
	''' </summary>
	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_taxdetailSet_nulls
		[true]
		[false]
	End Enum

	''' <summary>
	''' territory pairs with delete_territoryExternalkey above. Both are separate types with the
	''' same two names.
	''' </summary>
	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_territoryExternalkey
		[true]
		[false]
	End Enum

	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_vendorExternalkey
		[true]
		[false]
	End Enum

	''' <summary>
	''' Last enum in the file. The same rule holds: [true] at 0 is the default, and the XML text is
	''' exactly true or false as written.
	''' </summary>
	<Serializable()>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929")>
	<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>
	Public Enum update_vendorSet_nulls
		[true]
		''' <summary>
		''' Value 1. Setting this member is the only way these flag enums produce the text "false",
		''' since an unassigned field holds [true].
		''' </summary>
		[false]
	End Enum

#End Region

End Namespace
