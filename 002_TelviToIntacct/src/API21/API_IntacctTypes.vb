' Defines the request payload classes for customer and invoice operations, each mapped by
' System.Xml.Serialization attributes onto a root element in one shared schema namespace. A caller
' fills an instance through its properties and hands it to an XmlSerializer, which writes the
' object graph as XML; the same classes can also be read back from such XML. Every property only
' stores into or returns its private backing field, so nothing here validates or converts values:
' amounts, flags and codes all travel as the caller's exact text. The attributes decide the shape:
' which members become XML attributes on the root start tag, which arrays get wrapper elements,
' which are flattened, and which flags are left out while at their default.
Imports System.Xml.Serialization

Namespace API21

	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
	System.SerializableAttribute(),  _
	System.Diagnostics.DebuggerStepThroughAttribute(),  _
	System.ComponentModel.DesignerCategoryAttribute("code"),  _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
	System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
	Partial Public Class create_customer

		''' <summary>
		''' Holds the values for creating one customer. Here customerid is an ordinary child
		''' element, while update_customer and delete_customer carry it as a root attribute, so the
		''' three classes cannot share one mapping. Reference-typed members left Nothing are not
		''' written by the serializer, so only the values a caller assigns reach the XML.
		''' DebuggerStepThrough on each class makes the debugger step over these accessors, and
		''' Partial lets other files add members without editing this one.
		''' </summary>
		Private customeridField As String

		Private nameField As String

		Private parentidField As String

		Private termnameField As String

		Private custrepidField As String

		Private shippingmethodField As String

		Private custtypeField As String

		Private taxidField As String

		''' <summary>
		''' Kept as text: the serializer writes whatever string is assigned, so "2500.00" goes out
		''' unchanged, and number formatting, including the decimal separator, is left to the
		''' caller.
		''' </summary>
		Private creditlimitField As String

		Private territoryidField As String

		Private resalenoField As String

		Private deliveryoptionsField() As String

		Private accountlabelField As String

		Private glaccountnoField As String

		Private glgroupField As String

		''' <summary>
		''' A flag held as a String rather than a Boolean, so the caller chooses the exact literal
		''' written; nothing in this class checks it.
		''' </summary>
		Private onholdField As String

		Private commentsField As String

		Private statusField As String

		Private currencyField As String

		Private externalidField As String

		''' <summary>
		''' The nested primary, billto, shipto and contactinfo objects are each written as a child
		''' element named after its property, with the nested type's own members inside.
		''' </summary>
		Private primaryField As primary

		Private billtoField As billto

		Private shiptoField As shipto

		Private contactinfoField As contactinfo

		Private contactlistField() As contactitem

		Private vsoepricelistField As String

		Private customfieldsField() As customfield

		Private visibilityField As visibility

		Private supdocidField As String

		''' <summary>
		''' Starts at False to match the DefaultValue on the ignoreduplicates property, so a freshly
		''' built object leaves the attribute out; only a different value makes the serializer write
		''' it.
		''' </summary>
		Private ignoreduplicatesField As create_customerIgnoreduplicates = create_customerIgnoreduplicates.False

		''' <summary>
		''' Written as the first child element because it is declared first; the serializer emits
		''' elements in property declaration order, so moving a property here moves its element in
		''' the XML.
		''' </summary>
		Public Property customerid() As String
			Get
				Return Me.customeridField
			End Get
			Set
				Me.customeridField = value
			End Set
		End Property

		Public Property name() As String
			Get
				Return Me.nameField
			End Get
			Set
				Me.nameField = value
			End Set
		End Property

		Public Property parentid() As String
			Get
				Return Me.parentidField
			End Get
			Set
				Me.parentidField = value
			End Set
		End Property

		Public Property termname() As String
			Get
				Return Me.termnameField
			End Get
			Set
				Me.termnameField = value
			End Set
		End Property

		Public Property custrepid() As String
			Get
				Return Me.custrepidField
			End Get
			Set
				Me.custrepidField = value
			End Set
		End Property

		Public Property shippingmethod() As String
			Get
				Return Me.shippingmethodField
			End Get
			Set
				Me.shippingmethodField = value
			End Set
		End Property

		Public Property custtype() As String
			Get
				Return Me.custtypeField
			End Get
			Set
				Me.custtypeField = value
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

		Public Property creditlimit() As String
			Get
				Return Me.creditlimitField
			End Get
			Set
				Me.creditlimitField = value
			End Set
		End Property

		Public Property territoryid() As String
			Get
				Return Me.territoryidField
			End Get
			Set
				Me.territoryidField = value
			End Set
		End Property

		Public Property resaleno() As String
			Get
				Return Me.resalenoField
			End Get
			Set
				Me.resalenoField = value
			End Set
		End Property

		''' <summary>
		''' Written as a deliveryoptions wrapper with one deliveryoption child per array entry, so
		''' {"Print", "Email"} gives two children in that order. An array left Nothing produces no
		''' wrapper, while an empty array produces an empty wrapper element.
		''' </summary>
		<System.Xml.Serialization.XmlArrayItemAttribute("deliveryoption", IsNullable:=false)>
		Public Property deliveryoptions() As String()
			Get
				Return Me.deliveryoptionsField
			End Get
			Set
				Me.deliveryoptionsField = value
			End Set
		End Property

		Public Property accountlabel() As String
			Get
				Return Me.accountlabelField
			End Get
			Set
				Me.accountlabelField = value
			End Set
		End Property

		Public Property glaccountno() As String
			Get
				Return Me.glaccountnoField
			End Get
			Set
				Me.glaccountnoField = value
			End Set
		End Property

		Public Property glgroup() As String
			Get
				Return Me.glgroupField
			End Get
			Set
				Me.glgroupField = value
			End Set
		End Property

		Public Property onhold() As String
			Get
				Return Me.onholdField
			End Get
			Set
				Me.onholdField = value
			End Set
		End Property

		Public Property comments() As String
			Get
				Return Me.commentsField
			End Get
			Set
				Me.commentsField = value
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

		Public Property currency() As String
			Get
				Return Me.currencyField
			End Get
			Set
				Me.currencyField = value
			End Set
		End Property

		''' <summary>
		''' Only the create payload among the customer classes carries externalid; update_customer
		''' has no such element.
		''' </summary>
		Public Property externalid() As String
			Get
				Return Me.externalidField
			End Get
			Set
				Me.externalidField = value
			End Set
		End Property

		Public Property primary() As primary
			Get
				Return Me.primaryField
			End Get
			Set
				Me.primaryField = value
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

		''' <summary>
		''' Each contactitem entry becomes a contactitem child inside a contactlist wrapper, keeping
		''' array order.
		''' </summary>
		<System.Xml.Serialization.XmlArrayItemAttribute("contactitem", IsNullable:=false)>
		Public Property contactlist() As contactitem()
			Get
				Return Me.contactlistField
			End Get
			Set
				Me.contactlistField = value
			End Set
		End Property

		Public Property vsoepricelist() As String
			Get
				Return Me.vsoepricelistField
			End Get
			Set
				Me.vsoepricelistField = value
			End Set
		End Property

		''' <summary>
		''' Same wrapper pattern as contactlist: a customfields element holding one customfield
		''' child per entry.
		''' </summary>
		<System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>
		Public Property customfields() As customfield()
			Get
				Return Me.customfieldsField
			End Get
			Set
				Me.customfieldsField = value
			End Set
		End Property

		''' <summary>
		''' The same nested visibility type that update_customervisibility sends on its own.
		''' </summary>
		Public Property visibility() As visibility
			Get
				Return Me.visibilityField
			End Get
			Set
				Me.visibilityField = value
			End Set
		End Property

		Public Property supdocid() As String
			Get
				Return Me.supdocidField
			End Get
			Set
				Me.supdocidField = value
			End Set
		End Property

		''' <summary>
		''' Written as an attribute on the create_customer start tag, not as a child element.
		''' Because the serializer skips a value equal to its DefaultValue, setting this back to
		''' False removes the attribute instead of writing False explicitly.
		''' </summary>
		<System.Xml.Serialization.XmlAttributeAttribute(), _
		System.ComponentModel.DefaultValueAttribute(create_customerIgnoreduplicates.False)>
		Public Property ignoreduplicates() As create_customerIgnoreduplicates
			Get
				Return Me.ignoreduplicatesField
			End Get
			Set
				Me.ignoreduplicatesField = value
			End Set
		End Property
	End Class

	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
	System.SerializableAttribute(),  _
	System.Diagnostics.DebuggerStepThroughAttribute(),  _
	System.ComponentModel.DesignerCategoryAttribute("code"),  _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
	System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
	Partial Public Class update_customer

		''' <summary>
		''' Carries the same customer elements as create_customer except externalid, and moves
		''' customerid onto the root as an attribute naming the customer to change. Unset members
		''' are left out of the XML, so an update built here carries only the fields a caller
		''' assigns, plus the set_nulls and externalkey flags when they differ from False.
		''' </summary>
		Private nameField As String

		Private parentidField As String

		Private termnameField As String

		Private custrepidField As String

		Private shippingmethodField As String

		Private custtypeField As String

		Private taxidField As String

		Private creditlimitField As String

		Private territoryidField As String

		Private resalenoField As String

		Private deliveryoptionsField() As String

		Private accountlabelField As String

		Private glaccountnoField As String

		Private glgroupField As String

		Private onholdField As String

		Private commentsField As String

		Private statusField As String

		Private currencyField As String

		Private primaryField As primary

		Private billtoField As billto

		Private shiptoField As shipto

		Private contactinfoField As contactinfo

		Private contactlistField() As contactitem

		Private vsoepricelistField As String

		Private customfieldsField() As customfield

		Private visibilityField As visibility

		Private supdocidField As String

		''' <summary>
		''' Declared after all the element fields, but because it serializes as an attribute its
		''' position does not affect element order; attributes always land on the root start tag.
		''' </summary>
		Private customeridField As String

		''' <summary>
		''' Initialized to False to agree with the DefaultValue on set_nulls, so a new object omits
		''' the attribute until a caller changes it.
		''' </summary>
		Private set_nullsField As update_customerSet_nulls = update_customerSet_nulls.False

		''' <summary>
		''' Same pattern as set_nullsField: starts at the property's DefaultValue so the externalkey
		''' attribute stays absent unless changed.
		''' </summary>
		Private externalkeyField As update_customerExternalkey = update_customerExternalkey.False

		''' <summary>
		''' With customerid moved to an attribute, name is the first child element written for an
		''' update.
		''' </summary>
		Public Property name() As String
			Get
				Return Me.nameField
			End Get
			Set
				Me.nameField = value
			End Set
		End Property

		Public Property parentid() As String
			Get
				Return Me.parentidField
			End Get
			Set
				Me.parentidField = value
			End Set
		End Property

		Public Property termname() As String
			Get
				Return Me.termnameField
			End Get
			Set
				Me.termnameField = value
			End Set
		End Property

		Public Property custrepid() As String
			Get
				Return Me.custrepidField
			End Get
			Set
				Me.custrepidField = value
			End Set
		End Property

		Public Property shippingmethod() As String
			Get
				Return Me.shippingmethodField
			End Get
			Set
				Me.shippingmethodField = value
			End Set
		End Property

		Public Property custtype() As String
			Get
				Return Me.custtypeField
			End Get
			Set
				Me.custtypeField = value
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

		Public Property creditlimit() As String
			Get
				Return Me.creditlimitField
			End Get
			Set
				Me.creditlimitField = value
			End Set
		End Property

		Public Property territoryid() As String
			Get
				Return Me.territoryidField
			End Get
			Set
				Me.territoryidField = value
			End Set
		End Property

		Public Property resaleno() As String
			Get
				Return Me.resalenoField
			End Get
			Set
				Me.resalenoField = value
			End Set
		End Property

		<System.Xml.Serialization.XmlArrayItemAttribute("deliveryoption", IsNullable:=false)>
		Public Property deliveryoptions() As String()
			Get
				Return Me.deliveryoptionsField
			End Get
			Set
				Me.deliveryoptionsField = value
			End Set
		End Property

		Public Property accountlabel() As String
			Get
				Return Me.accountlabelField
			End Get
			Set
				Me.accountlabelField = value
			End Set
		End Property

		Public Property glaccountno() As String
			Get
				Return Me.glaccountnoField
			End Get
			Set
				Me.glaccountnoField = value
			End Set
		End Property

		Public Property glgroup() As String
			Get
				Return Me.glgroupField
			End Get
			Set
				Me.glgroupField = value
			End Set
		End Property

		Public Property onhold() As String
			Get
				Return Me.onholdField
			End Get
			Set
				Me.onholdField = value
			End Set
		End Property

		Public Property comments() As String
			Get
				Return Me.commentsField
			End Get
			Set
				Me.commentsField = value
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

		Public Property currency() As String
			Get
				Return Me.currencyField
			End Get
			Set
				Me.currencyField = value
			End Set
		End Property

		Public Property primary() As primary
			Get
				Return Me.primaryField
			End Get
			Set
				Me.primaryField = value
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

		<System.Xml.Serialization.XmlArrayItemAttribute("contactitem", IsNullable:=false)>
		Public Property contactlist() As contactitem()
			Get
				Return Me.contactlistField
			End Get
			Set
				Me.contactlistField = value
			End Set
		End Property

		Public Property vsoepricelist() As String
			Get
				Return Me.vsoepricelistField
			End Get
			Set
				Me.vsoepricelistField = value
			End Set
		End Property

		<System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>
		Public Property customfields() As customfield()
			Get
				Return Me.customfieldsField
			End Get
			Set
				Me.customfieldsField = value
			End Set
		End Property

		Public Property visibility() As visibility
			Get
				Return Me.visibilityField
			End Get
			Set
				Me.visibilityField = value
			End Set
		End Property

		Public Property supdocid() As String
			Get
				Return Me.supdocidField
			End Get
			Set
				Me.supdocidField = value
			End Set
		End Property

		''' <summary>
		''' Written as a customerid attribute on the update_customer start tag; left Nothing, no
		''' customerid attribute is written at all.
		''' </summary>
		<System.Xml.Serialization.XmlAttributeAttribute()>
		Public Property customerid() As String
			Get
				Return Me.customeridField
			End Get
			Set
				Me.customeridField = value
			End Set
		End Property

		''' <summary>
		''' Root attribute emitted only when its value differs from False, per the DefaultValue; the
		''' enum type belongs to this class alone, separate from update_invoiceSet_nulls.
		''' </summary>
		<System.Xml.Serialization.XmlAttributeAttribute(), _
		System.ComponentModel.DefaultValueAttribute(update_customerSet_nulls.False)>
		Public Property set_nulls() As update_customerSet_nulls
			Get
				Return Me.set_nullsField
			End Get
			Set
				Me.set_nullsField = value
			End Set
		End Property

		''' <summary>
		''' Another root attribute written only when changed from False. Each class has its own
		''' externalkey enum type, so values are built with update_customerExternalkey here.
		''' </summary>
		<System.Xml.Serialization.XmlAttributeAttribute(), _
		System.ComponentModel.DefaultValueAttribute(update_customerExternalkey.False)>
		Public Property externalkey() As update_customerExternalkey
			Get
				Return Me.externalkeyField
			End Get
			Set
				Me.externalkeyField = value
			End Set
		End Property
	End Class

	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
	System.SerializableAttribute(),  _
	System.Diagnostics.DebuggerStepThroughAttribute(),  _
	System.ComponentModel.DesignerCategoryAttribute("code"),  _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
	System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
	Partial Public Class update_customervisibility

		''' <summary>
		''' Minimal payload for changing a customer's visibility alone: the nested visibility
		''' element as the only child, plus customerid as a root attribute.
		''' </summary>
		Private visibilityField As visibility

		Private customeridField As String

		Public Property visibility() As visibility
			Get
				Return Me.visibilityField
			End Get
			Set
				Me.visibilityField = value
			End Set
		End Property

		<System.Xml.Serialization.XmlAttributeAttribute()>
		Public Property customerid() As String
			Get
				Return Me.customeridField
			End Get
			Set
				Me.customeridField = value
			End Set
		End Property
	End Class

	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
	System.SerializableAttribute(),  _
	System.Diagnostics.DebuggerStepThroughAttribute(),  _
	System.ComponentModel.DesignerCategoryAttribute("code"),  _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
	System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
	Partial Public Class delete_customer

		''' <summary>
		''' Delete payload made only of root attributes, so the serialized delete_customer element
		''' has no children; with customerid "C100" and externalkey left False, the output is a
		''' single empty element carrying just customerid="C100".
		''' </summary>
		Private customeridField As String

		''' <summary>
		''' Matches the DefaultValue on externalkey so the attribute is left out until set to
		''' another value.
		''' </summary>
		Private externalkeyField As delete_customerExternalkey = delete_customerExternalkey.False

		<System.Xml.Serialization.XmlAttributeAttribute()>
		Public Property customerid() As String
			Get
				Return Me.customeridField
			End Get
			Set
				Me.customeridField = value
			End Set
		End Property

		<System.Xml.Serialization.XmlAttributeAttribute(), _
		System.ComponentModel.DefaultValueAttribute(delete_customerExternalkey.False)>
		Public Property externalkey() As delete_customerExternalkey
			Get
				Return Me.externalkeyField
			End Get
			Set
				Me.externalkeyField = value
			End Set
		End Property
	End Class

	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
	System.SerializableAttribute(),  _
	System.Diagnostics.DebuggerStepThroughAttribute(),  _
	System.ComponentModel.DesignerCategoryAttribute("code"),  _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
	System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
	Partial Public Class create_invoicebatch

		''' <summary>
		''' Groups several invoices under one batch element with a title and a creation date, each
		''' written before the invoices because of declaration order.
		''' </summary>
		Private batchtitleField As String

		Private datecreatedField As datecreated

		Private create_invoiceField() As create_invoice

		Public Property batchtitle() As String
			Get
				Return Me.batchtitleField
			End Get
			Set
				Me.batchtitleField = value
			End Set
		End Property

		Public Property datecreated() As datecreated
			Get
				Return Me.datecreatedField
			End Get
			Set
				Me.datecreatedField = value
			End Set
		End Property

		''' <summary>
		''' XmlElement on an array flattens it: each entry becomes its own create_invoice element
		''' directly inside the batch, with no wrapper, unlike the XmlArrayItem lists elsewhere.
		''' Three entries give three sibling create_invoice elements after batchtitle and
		''' datecreated. Each entry is written with create_invoice's own member mapping, the same
		''' class that can also be serialized as a root by itself.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute("create_invoice")>
		Public Property create_invoice() As create_invoice()
			Get
				Return Me.create_invoiceField
			End Get
			Set
				Me.create_invoiceField = value
			End Set
		End Property
	End Class

	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
	System.SerializableAttribute(),  _
	System.Diagnostics.DebuggerStepThroughAttribute(),  _
	System.ComponentModel.DesignerCategoryAttribute("code"),  _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
	System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
	Partial Public Class create_invoice

		''' <summary>
		''' Single invoice payload. Its dates are the nested datecreated, dateposted and datedue
		''' types rather than DateTime values, its exchange-rate values travel through the Items and
		''' ItemsElementName pair, and its line items go in invoiceitems.
		''' </summary>
		Private customeridField As String

		Private datecreatedField As datecreated

		Private datepostedField As dateposted

		Private datedueField As datedue

		Private termnameField As String

		Private batchkeyField As String

		Private invoicenoField As String

		Private ponumberField As String

		Private descriptionField As String

		Private externalidField As String

		Private billtoField As billto

		Private shiptoField As shipto

		''' <summary>
		''' basecurr and currency are separate elements written in this order; nothing ties one to
		''' the other.
		''' </summary>
		Private basecurrField As String

		Private currencyField As String

		''' <summary>
		''' Parallel to itemsElementNameField: entry i here is written under the element name held
		''' at entry i of that array.
		''' </summary>
		Private itemsField() As Object

		Private itemsElementNameField() As ItemsChoiceType14

		Private noglField As String

		Private supdocidField As String

		Private customfieldsField() As customfield

		Private invoiceitemsField() As lineitem

		Public Property customerid() As String
			Get
				Return Me.customeridField
			End Get
			Set
				Me.customeridField = value
			End Set
		End Property

		Public Property datecreated() As datecreated
			Get
				Return Me.datecreatedField
			End Get
			Set
				Me.datecreatedField = value
			End Set
		End Property

		Public Property dateposted() As dateposted
			Get
				Return Me.datepostedField
			End Get
			Set
				Me.datepostedField = value
			End Set
		End Property

		Public Property datedue() As datedue
			Get
				Return Me.datedueField
			End Get
			Set
				Me.datedueField = value
			End Set
		End Property

		Public Property termname() As String
			Get
				Return Me.termnameField
			End Get
			Set
				Me.termnameField = value
			End Set
		End Property

		Public Property batchkey() As String
			Get
				Return Me.batchkeyField
			End Get
			Set
				Me.batchkeyField = value
			End Set
		End Property

		Public Property invoiceno() As String
			Get
				Return Me.invoicenoField
			End Get
			Set
				Me.invoicenoField = value
			End Set
		End Property

		Public Property ponumber() As String
			Get
				Return Me.ponumberField
			End Get
			Set
				Me.ponumberField = value
			End Set
		End Property

		Public Property description() As String
			Get
				Return Me.descriptionField
			End Get
			Set
				Me.descriptionField = value
			End Set
		End Property

		Public Property externalid() As String
			Get
				Return Me.externalidField
			End Get
			Set
				Me.externalidField = value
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

		Public Property basecurr() As String
			Get
				Return Me.basecurrField
			End Get
			Set
				Me.basecurrField = value
			End Set
		End Property

		Public Property currency() As String
			Get
				Return Me.currencyField
			End Get
			Set
				Me.currencyField = value
			End Set
		End Property

		''' <summary>
		''' Holds any mix of exchrate, exchratedate and exchratetype values. Because exchrate and
		''' exchratetype are both strings, the runtime type cannot tell them apart, so
		''' XmlChoiceIdentifier makes the serializer read each entry's element name from
		''' ItemsElementName. For example, Items {"1.25", "Spot"} with ItemsElementName set to the
		''' members for exchrate and exchratetype writes an exchrate element with 1.25 and then an
		''' exchratetype element with Spot, in array order.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute("exchrate", GetType(String)), _
		 System.Xml.Serialization.XmlElementAttribute("exchratedate", GetType(exchratedate)), _
		 System.Xml.Serialization.XmlElementAttribute("exchratetype", GetType(String)), _
		 System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemsElementName")>
		Public Property Items() As Object()
			Get
				Return Me.itemsField
			End Get
			Set
				Me.itemsField = value
			End Set
		End Property

		''' <summary>
		''' Never written itself, since XmlIgnore keeps it out of the XML; it only supplies names
		''' for Items. Its length must equal that of Items, and each entry must name an element
		''' whose mapped type matches its Items entry, or serialization fails. When XML is read
		''' back, the serializer fills both arrays together.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute("ItemsElementName"),
		 System.Xml.Serialization.XmlIgnoreAttribute()>
		Public Property ItemsElementName() As ItemsChoiceType14()
			Get
				Return Me.itemsElementNameField
			End Get
			Set
				Me.itemsElementNameField = value
			End Set
		End Property

		''' <summary>
		''' Another text-valued flag, written exactly as assigned.
		''' </summary>
		Public Property nogl() As String
			Get
				Return Me.noglField
			End Get
			Set
				Me.noglField = value
			End Set
		End Property

		Public Property supdocid() As String
			Get
				Return Me.supdocidField
			End Get
			Set
				Me.supdocidField = value
			End Set
		End Property

		<System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>
		Public Property customfields() As customfield()
			Get
				Return Me.customfieldsField
			End Get
			Set
				Me.customfieldsField = value
			End Set
		End Property

		''' <summary>
		''' Line items go inside an invoiceitems wrapper as lineitem children; being declared last,
		''' they follow every other element of the invoice.
		''' </summary>
		<System.Xml.Serialization.XmlArrayItemAttribute("lineitem", IsNullable:=false)>
		Public Property invoiceitems() As lineitem()
			Get
				Return Me.invoiceitemsField
			End Get
			Set
				Me.invoiceitemsField = value
			End Set
		End Property
	End Class

	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
	System.SerializableAttribute(),  _
	System.Diagnostics.DebuggerStepThroughAttribute(),  _
	System.ComponentModel.DesignerCategoryAttribute("code"),  _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
	System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
	Partial Public Class create_recurringinvoice

		''' <summary>
		''' Schedule-based invoice payload: header values like create_invoice, a schedule described
		''' by startdate, ending, interval and eom, recurring lines in recurinvoiceitems, and
		''' payment settings. It has two choice groups: the Items array for exchange-rate values and
		''' the single Item for an account reference.
		''' </summary>
		Private customeridField As String

		Private datecreatedField As datecreated

		Private recordidField As String

		Private docnumberField As String

		Private descriptionField As String

		Private contractidField As String

		Private contractdescField As String

		Private termnameField As String

		Private currencyField As String

		Private itemsField() As Object

		Private itemsElementNameField() As ItemsChoiceType15

		Private statusField As String

		Private supdocidField As String

		Private billtocontactnameField As String

		Private shiptocontactnameField As String

		Private startdateField As startdate

		Private endingField As ending

		Private modenewField As String

		''' <summary>
		''' Stored as text like every other scalar here; nothing in this class checks interval, eom,
		''' startdate and ending against one another.
		''' </summary>
		Private intervalField As String

		Private eomField As String

		Private recurinvoiceitemsField() As recurlineitem

		Private paymethodField As String

		Private payinfullField As String

		Private paymentamountField As String

		Private customercreditcardkeyField As String

		Private customerbankaccountkeyField As String

		Private creditcardtypeField As String

		Private expirednotifyField As String

		Private expirednotifyemailField As String

		Private accounttypeField As String

		Private itemField As String

		Private itemElementNameField As ItemChoiceType16

		Public Property customerid() As String
			Get
				Return Me.customeridField
			End Get
			Set
				Me.customeridField = value
			End Set
		End Property

		Public Property datecreated() As datecreated
			Get
				Return Me.datecreatedField
			End Get
			Set
				Me.datecreatedField = value
			End Set
		End Property

		Public Property recordid() As String
			Get
				Return Me.recordidField
			End Get
			Set
				Me.recordidField = value
			End Set
		End Property

		Public Property docnumber() As String
			Get
				Return Me.docnumberField
			End Get
			Set
				Me.docnumberField = value
			End Set
		End Property

		Public Property description() As String
			Get
				Return Me.descriptionField
			End Get
			Set
				Me.descriptionField = value
			End Set
		End Property

		Public Property contractid() As String
			Get
				Return Me.contractidField
			End Get
			Set
				Me.contractidField = value
			End Set
		End Property

		Public Property contractdesc() As String
			Get
				Return Me.contractdescField
			End Get
			Set
				Me.contractdescField = value
			End Set
		End Property

		Public Property termname() As String
			Get
				Return Me.termnameField
			End Get
			Set
				Me.termnameField = value
			End Set
		End Property

		Public Property currency() As String
			Get
				Return Me.currencyField
			End Get
			Set
				Me.currencyField = value
			End Set
		End Property

		''' <summary>
		''' Same three-way exchange-rate choice as on create_invoice, but this class's element names
		''' come from its own enum, ItemsChoiceType15, so the name array must be built with that
		''' type.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute("exchrate", GetType(String)), _
		 System.Xml.Serialization.XmlElementAttribute("exchratedate", GetType(exchratedate)), _
		 System.Xml.Serialization.XmlElementAttribute("exchratetype", GetType(String)), _
		 System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemsElementName")>
		Public Property Items() As Object()
			Get
				Return Me.itemsField
			End Get
			Set
				Me.itemsField = value
			End Set
		End Property

		''' <summary>
		''' Must have one entry per Items entry, in the same order; XmlIgnore keeps it out of the
		''' output.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute("ItemsElementName"),
		 System.Xml.Serialization.XmlIgnoreAttribute()>
		Public Property ItemsElementName() As ItemsChoiceType15()
			Get
				Return Me.itemsElementNameField
			End Get
			Set
				Me.itemsElementNameField = value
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

		Public Property supdocid() As String
			Get
				Return Me.supdocidField
			End Get
			Set
				Me.supdocidField = value
			End Set
		End Property

		Public Property billtocontactname() As String
			Get
				Return Me.billtocontactnameField
			End Get
			Set
				Me.billtocontactnameField = value
			End Set
		End Property

		Public Property shiptocontactname() As String
			Get
				Return Me.shiptocontactnameField
			End Get
			Set
				Me.shiptocontactnameField = value
			End Set
		End Property

		Public Property startdate() As startdate
			Get
				Return Me.startdateField
			End Get
			Set
				Me.startdateField = value
			End Set
		End Property

		Public Property ending() As ending
			Get
				Return Me.endingField
			End Get
			Set
				Me.endingField = value
			End Set
		End Property

		Public Property modenew() As String
			Get
				Return Me.modenewField
			End Get
			Set
				Me.modenewField = value
			End Set
		End Property

		Public Property interval() As String
			Get
				Return Me.intervalField
			End Get
			Set
				Me.intervalField = value
			End Set
		End Property

		Public Property eom() As String
			Get
				Return Me.eomField
			End Get
			Set
				Me.eomField = value
			End Set
		End Property

		''' <summary>
		''' Recurring lines go in a recurinvoiceitems wrapper as recurlineitem children, in array
		''' order.
		''' </summary>
		<System.Xml.Serialization.XmlArrayItemAttribute("recurlineitem", IsNullable:=false)>
		Public Property recurinvoiceitems() As recurlineitem()
			Get
				Return Me.recurinvoiceitemsField
			End Get
			Set
				Me.recurinvoiceitemsField = value
			End Set
		End Property

		Public Property paymethod() As String
			Get
				Return Me.paymethodField
			End Get
			Set
				Me.paymethodField = value
			End Set
		End Property

		Public Property payinfull() As String
			Get
				Return Me.payinfullField
			End Get
			Set
				Me.payinfullField = value
			End Set
		End Property

		Public Property paymentamount() As String
			Get
				Return Me.paymentamountField
			End Get
			Set
				Me.paymentamountField = value
			End Set
		End Property

		Public Property customercreditcardkey() As String
			Get
				Return Me.customercreditcardkeyField
			End Get
			Set
				Me.customercreditcardkeyField = value
			End Set
		End Property

		Public Property customerbankaccountkey() As String
			Get
				Return Me.customerbankaccountkeyField
			End Get
			Set
				Me.customerbankaccountkeyField = value
			End Set
		End Property

		Public Property creditcardtype() As String
			Get
				Return Me.creditcardtypeField
			End Get
			Set
				Me.creditcardtypeField = value
			End Set
		End Property

		Public Property expirednotify() As String
			Get
				Return Me.expirednotifyField
			End Get
			Set
				Me.expirednotifyField = value
			End Set
		End Property

		Public Property expirednotifyemail() As String
			Get
				Return Me.expirednotifyemailField
			End Get
			Set
				Me.expirednotifyemailField = value
			End Set
		End Property

		Public Property accounttype() As String
			Get
				Return Me.accounttypeField
			End Get
			Set
				Me.accounttypeField = value
			End Set
		End Property

		''' <summary>
		''' Single-valued choice: the one string in Item is written as either bankaccountid or
		''' glaccountkey, whichever ItemElementName names. Both options are strings, so the type
		''' gives the serializer no hint; for example Item "1010" with ItemElementName set to the
		''' glaccountkey member gives a glaccountkey element containing 1010.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute("bankaccountid", GetType(String)), _
		 System.Xml.Serialization.XmlElementAttribute("glaccountkey", GetType(String)), _
		 System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>
		Public Property Item() As String
			Get
				Return Me.itemField
			End Get
			Set
				Me.itemField = value
			End Set
		End Property

		''' <summary>
		''' Not an array, since only one choice is made. As an enum it always holds some member, the
		''' zero member if never assigned, so an Item set without setting this as well is written
		''' under that member's name.
		''' </summary>
		<System.Xml.Serialization.XmlIgnoreAttribute()>
		Public Property ItemElementName() As ItemChoiceType16
			Get
				Return Me.itemElementNameField
			End Get
			Set
				Me.itemElementNameField = value
			End Set
		End Property
	End Class

	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
	System.SerializableAttribute(),  _
	System.Diagnostics.DebuggerStepThroughAttribute(),  _
	System.ComponentModel.DesignerCategoryAttribute("code"),  _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
	System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
	Partial Public Class reclassify_invoice

		''' <summary>
		''' Reclassification payload for one invoice, with the invoice's key as a root attribute and
		''' new header values as child elements. reclassifyitems here is a single nested object, not
		''' an array with a wrapper.
		''' </summary>
		Private invoicenoField As String

		Private referencenoField As String

		Private descriptionField As String

		Private termnameField As String

		Private datedueField As datedue

		Private reclassifyitemsField As reclassifyitems

		Private keyField As String

		Public Property invoiceno() As String
			Get
				Return Me.invoicenoField
			End Get
			Set
				Me.invoicenoField = value
			End Set
		End Property

		Public Property referenceno() As String
			Get
				Return Me.referencenoField
			End Get
			Set
				Me.referencenoField = value
			End Set
		End Property

		Public Property description() As String
			Get
				Return Me.descriptionField
			End Get
			Set
				Me.descriptionField = value
			End Set
		End Property

		Public Property termname() As String
			Get
				Return Me.termnameField
			End Get
			Set
				Me.termnameField = value
			End Set
		End Property

		Public Property datedue() As datedue
			Get
				Return Me.datedueField
			End Get
			Set
				Me.datedueField = value
			End Set
		End Property

		Public Property reclassifyitems() As reclassifyitems
			Get
				Return Me.reclassifyitemsField
			End Get
			Set
				Me.reclassifyitemsField = value
			End Set
		End Property

		''' <summary>
		''' Written as a key attribute on the reclassify_invoice start tag; when left Nothing, no
		''' key attribute appears.
		''' </summary>
		<System.Xml.Serialization.XmlAttributeAttribute()>
		Public Property key() As String
			Get
				Return Me.keyField
			End Get
			Set
				Me.keyField = value
			End Set
		End Property
	End Class

	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
	System.SerializableAttribute(),  _
	System.Diagnostics.DebuggerStepThroughAttribute(),  _
	System.ComponentModel.DesignerCategoryAttribute("code"),  _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
	System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
	Partial Public Class update_invoice

		''' <summary>
		''' Update payload mirroring create_invoice's header, with payto and returnto in place of
		''' billto and shipto, plus key, set_nulls and externalkey as root attributes. Its
		''' updateinvoiceitems list can mix lineitem and updatelineitem entries.
		''' </summary>
		Private customeridField As String

		Private datecreatedField As datecreated

		Private datepostedField As dateposted

		Private datedueField As datedue

		Private termnameField As String

		Private invoicenoField As String

		Private ponumberField As String

		Private descriptionField As String

		Private paytoField As payto

		Private returntoField As returnto

		Private currencyField As String

		Private itemsField() As Object

		Private itemsElementNameField() As ItemsChoiceType16

		Private supdocidField As String

		Private customfieldsField() As customfield

		''' <summary>
		''' Typed Object so one array can hold both line kinds; the property's XmlArrayItem marks
		''' pick each element name from the entry's runtime type.
		''' </summary>
		Private updateinvoiceitemsField() As Object

		Private keyField As String

		Private set_nullsField As update_invoiceSet_nulls = update_invoiceSet_nulls.False

		Private externalkeyField As update_invoiceExternalkey = update_invoiceExternalkey.False

		Public Property customerid() As String
			Get
				Return Me.customeridField
			End Get
			Set
				Me.customeridField = value
			End Set
		End Property

		Public Property datecreated() As datecreated
			Get
				Return Me.datecreatedField
			End Get
			Set
				Me.datecreatedField = value
			End Set
		End Property

		Public Property dateposted() As dateposted
			Get
				Return Me.datepostedField
			End Get
			Set
				Me.datepostedField = value
			End Set
		End Property

		Public Property datedue() As datedue
			Get
				Return Me.datedueField
			End Get
			Set
				Me.datedueField = value
			End Set
		End Property

		Public Property termname() As String
			Get
				Return Me.termnameField
			End Get
			Set
				Me.termnameField = value
			End Set
		End Property

		Public Property invoiceno() As String
			Get
				Return Me.invoicenoField
			End Get
			Set
				Me.invoicenoField = value
			End Set
		End Property

		Public Property ponumber() As String
			Get
				Return Me.ponumberField
			End Get
			Set
				Me.ponumberField = value
			End Set
		End Property

		Public Property description() As String
			Get
				Return Me.descriptionField
			End Get
			Set
				Me.descriptionField = value
			End Set
		End Property

		Public Property payto() As payto
			Get
				Return Me.paytoField
			End Get
			Set
				Me.paytoField = value
			End Set
		End Property

		Public Property returnto() As returnto
			Get
				Return Me.returntoField
			End Get
			Set
				Me.returntoField = value
			End Set
		End Property

		Public Property currency() As String
			Get
				Return Me.currencyField
			End Get
			Set
				Me.currencyField = value
			End Set
		End Property

		''' <summary>
		''' Same exchange-rate choice as the other invoice classes, keyed here by ItemsChoiceType16;
		''' ItemsElementName must stay in step with this array entry for entry.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute("exchrate", GetType(String)), _
		 System.Xml.Serialization.XmlElementAttribute("exchratedate", GetType(exchratedate)), _
		 System.Xml.Serialization.XmlElementAttribute("exchratetype", GetType(String)), _
		 System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemsElementName")>
		Public Property Items() As Object()
			Get
				Return Me.itemsField
			End Get
			Set
				Me.itemsField = value
			End Set
		End Property

		<System.Xml.Serialization.XmlElementAttribute("ItemsElementName"),
		 System.Xml.Serialization.XmlIgnoreAttribute()>
		Public Property ItemsElementName() As ItemsChoiceType16()
			Get
				Return Me.itemsElementNameField
			End Get
			Set
				Me.itemsElementNameField = value
			End Set
		End Property

		Public Property supdocid() As String
			Get
				Return Me.supdocidField
			End Get
			Set
				Me.supdocidField = value
			End Set
		End Property

		<System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>
		Public Property customfields() As customfield()
			Get
				Return Me.customfieldsField
			End Get
			Set
				Me.customfieldsField = value
			End Set
		End Property

		''' <summary>
		''' Inside the updateinvoiceitems wrapper, a lineitem entry is written as a lineitem element
		''' and an updatelineitem entry as an updatelineitem element, keeping array order, so
		''' {lineitem, updatelineitem, lineitem} gives those three children in that order. An entry
		''' of any other type makes serialization fail, since only these two types are mapped.
		''' </summary>
		<System.Xml.Serialization.XmlArrayItemAttribute("lineitem", GetType(lineitem), IsNullable:=false),
		 System.Xml.Serialization.XmlArrayItemAttribute("updatelineitem", GetType(updatelineitem), IsNullable:=false)>
		Public Property updateinvoiceitems() As Object()
			Get
				Return Me.updateinvoiceitemsField
			End Get
			Set
				Me.updateinvoiceitemsField = value
			End Set
		End Property

		''' <summary>
		''' Names the invoice to update, written as a key attribute on the root start tag.
		''' </summary>
		<System.Xml.Serialization.XmlAttributeAttribute()>
		Public Property key() As String
			Get
				Return Me.keyField
			End Get
			Set
				Me.keyField = value
			End Set
		End Property

		''' <summary>
		''' Root attribute written only when changed from False; starts at False through its backing
		''' field's initializer.
		''' </summary>
		<System.Xml.Serialization.XmlAttributeAttribute(), _
		System.ComponentModel.DefaultValueAttribute(update_invoiceSet_nulls.False)>
		Public Property set_nulls() As update_invoiceSet_nulls
			Get
				Return Me.set_nullsField
			End Get
			Set
				Me.set_nullsField = value
			End Set
		End Property

		''' <summary>
		''' Same default-omission rule as set_nulls, using this class's own externalkey enum.
		''' </summary>
		<System.Xml.Serialization.XmlAttributeAttribute(), _
		System.ComponentModel.DefaultValueAttribute(update_invoiceExternalkey.False)>
		Public Property externalkey() As update_invoiceExternalkey
			Get
				Return Me.externalkeyField
			End Get
			Set
				Me.externalkeyField = value
			End Set
		End Property
	End Class

	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
	System.SerializableAttribute(),  _
	System.Diagnostics.DebuggerStepThroughAttribute(),  _
	System.ComponentModel.DesignerCategoryAttribute("code"),  _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
	System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
	Partial Public Class delete_invoice

		''' <summary>
		''' Delete payload consisting only of key and externalkey attributes, mirroring
		''' delete_customer but with key in place of customerid.
		''' </summary>
		Private keyField As String

		Private externalkeyField As delete_invoiceExternalkey = delete_invoiceExternalkey.False

		<System.Xml.Serialization.XmlAttributeAttribute()>
		Public Property key() As String
			Get
				Return Me.keyField
			End Get
			Set
				Me.keyField = value
			End Set
		End Property

		<System.Xml.Serialization.XmlAttributeAttribute(), _
		System.ComponentModel.DefaultValueAttribute(delete_invoiceExternalkey.False)>
		Public Property externalkey() As delete_invoiceExternalkey
			Get
				Return Me.externalkeyField
			End Get
			Set
				Me.externalkeyField = value
			End Set
		End Property
	End Class

	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
	System.SerializableAttribute(),  _
	System.Diagnostics.DebuggerStepThroughAttribute(),  _
	System.ComponentModel.DesignerCategoryAttribute("code"),  _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
	System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
	Partial Public Class reverse_invoice

		''' <summary>
		''' Reversal payload: datereversed and description as child elements, and the invoice's key
		''' as a root attribute.
		''' </summary>
		Private datereversedField As datereversed

		Private descriptionField As String

		Private keyField As String

		Public Property datereversed() As datereversed
			Get
				Return Me.datereversedField
			End Get
			Set
				Me.datereversedField = value
			End Set
		End Property

		Public Property description() As String
			Get
				Return Me.descriptionField
			End Get
			Set
				Me.descriptionField = value
			End Set
		End Property

		''' <summary>
		''' Written on the reverse_invoice start tag; left Nothing, the element carries no key
		''' attribute.
		''' </summary>
		<System.Xml.Serialization.XmlAttributeAttribute()>
		Public Property key() As String
			Get
				Return Me.keyField
			End Get
			Set
				Me.keyField = value
			End Set
		End Property
	End Class

End Namespace
