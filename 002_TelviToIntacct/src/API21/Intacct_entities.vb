' Defines the request elements of an accounting API as classes that XmlSerializer turns into XML
' and reads back. Each class has XmlRootAttribute and an anonymous type in one shared namespace,
' so it can be written as a root element or nested as a child element of another class. Properties
' become child elements in the order they are declared, unless they are marked as attributes, and
' null references write nothing. Choice properties pair a value with an enum that names the
' element to write, and these pairings must be kept in step. Flag attributes start at [false] in
' constructors to match their DefaultValueAttribute, so they stay out of the XML until a caller
' changes them.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace API21

	''' <remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
	System.SerializableAttribute(), _
	System.Diagnostics.DebuggerStepThroughAttribute(), _
	System.ComponentModel.DesignerCategoryAttribute("code"), _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
	System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
	Public Class delete_recurringinvoice

		''' <summary>
		''' Written as the key attribute of the delete_recurringinvoice element. The class has no
		''' element members, so the element has no children, and a null key leaves even the
		''' attribute out.
		''' </summary>
		Private keyField As String

		''' <remarks/>
		<System.Xml.Serialization.XmlAttributeAttribute()> _
		Public Property key() As String
			Get
				' DebuggerStepThroughAttribute on the class makes the debugger step over plain
				' accessors like this one, so breakpoints have to go in the calling code.
				Return Me.keyField
			End Get
			Set(value As String)
				Me.keyField = value
			End Set
		End Property

	End Class

	''' <remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
	System.SerializableAttribute(), _
	System.Diagnostics.DebuggerStepThroughAttribute(), _
	System.ComponentModel.DesignerCategoryAttribute("code"), _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
	System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
	Public Class get_invoice

		''' <summary>
		''' The lookup value, written as an attribute of get_invoice and not as a child element.
		''' </summary>
		Private keyField As String

		''' <summary>
		''' This flag is written as the externalkey attribute. It uses its own enum type, so it
		''' cannot take values from the other externalkey enums in this namespace.
		''' </summary>
		Private externalkeyField As get_invoiceExternalkey

		''' <remarks/>
		Public Sub New()
			MyBase.New()
			' Sets the flag to [false], which is the value given in the DefaultValueAttribute on
			' externalkey, so XmlSerializer leaves the attribute out for a new object. Without
			' this line the field would hold the enum's zero member, which need not be [false],
			' and an untouched object could then write an attribute.
			Me.externalkeyField = get_invoiceExternalkey.[false]
		End Sub

		''' <remarks/>
		<System.Xml.Serialization.XmlAttributeAttribute()> _
		Public Property key() As String
			Get
				Return Me.keyField
			End Get
			Set(value As String)
				Me.keyField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlAttributeAttribute(), _
		System.ComponentModel.DefaultValueAttribute(get_invoiceExternalkey.[false])> _
		Public Property externalkey() As get_invoiceExternalkey
			Get
				Return Me.externalkeyField
			End Get
			Set(value As get_invoiceExternalkey)
				Me.externalkeyField = value
			End Set
		End Property

	End Class

	''' <remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
	System.SerializableAttribute(), _
	System.Diagnostics.DebuggerStepThroughAttribute(), _
	System.ComponentModel.DesignerCategoryAttribute("code"), _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
	System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
	Public Class create_aradjustmentbatch

		''' <summary>
		''' The batch title is written first among the children because properties are written in
		''' declaration order. Moving properties changes the XML element order.
		''' </summary>
		Private batchtitleField As String

		''' <summary>
		''' This is an object of the datecreated type, so it is written as a nested element whose
		''' content comes from that type. A null value writes no element.
		''' </summary>
		Private datecreatedField As datecreated

		''' <summary>
		''' Each entry becomes a sibling create_aradjustment element directly under the batch
		''' element, with no wrapper element, because the property uses XmlElementAttribute and not
		''' XmlArrayAttribute. A null or empty array writes none. All entries come after batchtitle
		''' and datecreated.
		''' </summary>
		Private create_aradjustmentField() As create_aradjustment

		''' <remarks/>
		Public Property batchtitle() As String
			Get
				Return Me.batchtitleField
			End Get
			Set(value As String)
				Me.batchtitleField = value
			End Set
		End Property

		''' <remarks/>
		Public Property datecreated() As datecreated
			Get
				' This returns the stored reference itself, so changes a caller makes through it
				' show up the next time the batch is serialized.
				Return Me.datecreatedField
			End Get
			Set(value As datecreated)
				Me.datecreatedField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlElementAttribute("create_aradjustment")> _
		Public Property create_aradjustment() As create_aradjustment()
			Get
				Return Me.create_aradjustmentField
			End Get
			Set(value As create_aradjustment())
				Me.create_aradjustmentField = value
			End Set
		End Property

	End Class

	''' <remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
	System.SerializableAttribute(), _
	System.Diagnostics.DebuggerStepThroughAttribute(), _
	System.ComponentModel.DesignerCategoryAttribute("code"), _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
	System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
	Public Class create_aradjustment

		''' <summary>
		''' Identifiers, numbers and flags in this class are all strings. The serializer writes them
		''' exactly as set, with no numeric, culture or date formatting, so callers must format
		''' amounts and codes before assigning them.
		''' </summary>
		Private customeridField As String

		''' <summary>
		''' Same datecreated type as the batch uses. When this adjustment is nested in a
		''' create_aradjustmentbatch, the two dates are written as separate elements, one at each
		''' level.
		''' </summary>
		Private datecreatedField As datecreated

		''' <summary>
		''' Written as a nested dateposted element, after datecreated, when it is not null.
		''' </summary>
		Private datepostedField As dateposted

		''' <summary>
		''' Batch reference written as a plain child element. Nothing here links it to an enclosing
		''' create_aradjustmentbatch object.
		''' </summary>
		Private batchkeyField As String

		Private adjustmentnoField As String

		Private invoicenoField As String

		Private descriptionField As String

		Private externalidField As String

		Private basecurrField As String

		Private currencyField As String

		''' <summary>
		''' These are the values for the exchange-rate elements, read together with
		''' itemsElementNameField at the same index. Example: Items = {"1.1", "Daily"} with
		''' ItemsElementName set to the members for exchrate and exchratetype writes an exchrate
		''' element containing 1.1, followed by an exchratetype element containing Daily. An
		''' exchratedate entry must be an exchratedate object, not a string, because that element is
		''' declared with that type.
		''' </summary>
		Private itemsField() As Object

		''' <summary>
		''' This array runs parallel to itemsField. Entry i names the element that itemsField(i) is
		''' written as, so both arrays need the same length and the same order. Reordering one array
		''' without the other sends values under the wrong element names.
		''' </summary>
		Private itemsElementNameField() As ItemsChoiceType17

		''' <summary>
		''' This is a free-text string, so any value set here is sent as the nogl element, with no
		''' check for a boolean form.
		''' </summary>
		Private noglField As String

		''' <summary>
		''' The list is wrapped: it is written as one aradjustmentitems element that holds one
		''' lineitem child for each entry, as set by XmlArrayItemAttribute on the property.
		''' </summary>
		Private aradjustmentitemsField() As lineitem

		''' <remarks/>
		Public Property customerid() As String
			Get
				Return Me.customeridField
			End Get
			Set(value As String)
				Me.customeridField = value
			End Set
		End Property

		''' <remarks/>
		Public Property datecreated() As datecreated
			Get
				Return Me.datecreatedField
			End Get
			Set(value As datecreated)
				Me.datecreatedField = value
			End Set
		End Property

		''' <remarks/>
		Public Property dateposted() As dateposted
			Get
				Return Me.datepostedField
			End Get
			Set(value As dateposted)
				Me.datepostedField = value
			End Set
		End Property

		''' <remarks/>
		Public Property batchkey() As String
			Get
				Return Me.batchkeyField
			End Get
			Set(value As String)
				Me.batchkeyField = value
			End Set
		End Property

		''' <remarks/>
		Public Property adjustmentno() As String
			Get
				Return Me.adjustmentnoField
			End Get
			Set(value As String)
				Me.adjustmentnoField = value
			End Set
		End Property

		''' <remarks/>
		Public Property invoiceno() As String
			Get
				Return Me.invoicenoField
			End Get
			Set(value As String)
				Me.invoicenoField = value
			End Set
		End Property

		''' <remarks/>
		Public Property description() As String
			Get
				Return Me.descriptionField
			End Get
			Set(value As String)
				Me.descriptionField = value
			End Set
		End Property

		''' <remarks/>
		Public Property externalid() As String
			Get
				Return Me.externalidField
			End Get
			Set(value As String)
				Me.externalidField = value
			End Set
		End Property

		''' <remarks/>
		Public Property basecurr() As String
			Get
				Return Me.basecurrField
			End Get
			Set(value As String)
				Me.basecurrField = value
			End Set
		End Property

		''' <remarks/>
		Public Property currency() As String
			Get
				Return Me.currencyField
			End Get
			Set(value As String)
				Me.currencyField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlElementAttribute("exchrate", GetType(String)), _
		System.Xml.Serialization.XmlElementAttribute("exchratedate", GetType(exchratedate)), _
		System.Xml.Serialization.XmlElementAttribute("exchratetype", GetType(String)), _
		System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemsElementName")> _
		Public Property Items() As Object()
			Get
				' Items comes after currency in declaration order, so the exchange-rate elements
				' are written between currency and nogl.
				Return Me.itemsField
			End Get
			Set(value As Object())
				Me.itemsField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlElementAttribute("ItemsElementName"), System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public Property ItemsElementName() As ItemsChoiceType17()
			Get
				' XmlIgnoreAttribute keeps this array out of the XML, even though it also has an
				' element attribute. The serializer uses it only to choose element names for
				' Items, and it fills it in when reading XML back.
				Return Me.itemsElementNameField
			End Get
			Set(value As ItemsChoiceType17())
				Me.itemsElementNameField = value
			End Set
		End Property

		''' <remarks/>
		Public Property nogl() As String
			Get
				Return Me.noglField
			End Get
			Set(value As String)
				Me.noglField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlArrayItemAttribute("lineitem", IsNullable:=False)> _
		Public Property aradjustmentitems() As lineitem()
			Get
				' Setting this to Nothing leaves out the aradjustmentitems wrapper. An empty array
				' writes the wrapper with no lineitem children.
				Return Me.aradjustmentitemsField
			End Get
			Set(value As lineitem())
				Me.aradjustmentitemsField = value
			End Set
		End Property

	End Class

	''' <remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
	System.SerializableAttribute(), _
	System.Diagnostics.DebuggerStepThroughAttribute(), _
	System.ComponentModel.DesignerCategoryAttribute("code"), _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
	System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
	Public Class update_aradjustment

		''' <summary>
		''' Update form of the adjustment. It keeps the descriptive elements of the create form but
		''' has no batchkey, externalid, basecurr or nogl. It adds key, set_nulls and externalkey,
		''' which are written as attributes on the root element.
		''' </summary>
		Private customeridField As String

		Private datecreatedField As datecreated

		Private datepostedField As dateposted

		Private adjustmentnoField As String

		Private invoicenoField As String

		Private descriptionField As String

		Private currencyField As String

		Private itemsField() As Object

		''' <summary>
		''' This uses its own choice enum, ItemsChoiceType18, so values from the ItemsChoiceType17
		''' array of create_aradjustment cannot be assigned here, even though the three element
		''' names are the same.
		''' </summary>
		Private itemsElementNameField() As ItemsChoiceType18

		''' <summary>
		''' This is a mixed list inside one updatearadjustmentitems wrapper. The runtime type of
		''' each entry decides its element name: lineitem objects become lineitem elements, and
		''' updatelineitem objects become updatelineitem elements. An entry of any other type cannot
		''' be serialized.
		''' </summary>
		Private updatearadjustmentitemsField() As Object

		''' <summary>
		''' Written as an attribute of update_aradjustment, so a null key leaves out the attribute
		''' and does not write an empty element.
		''' </summary>
		Private keyField As String

		''' <summary>
		''' Attribute flag. It has its own enum type and its own default, matched in the constructor
		''' below.
		''' </summary>
		Private set_nullsField As update_aradjustmentSet_nulls

		Private externalkeyField As update_aradjustmentExternalkey

		''' <remarks/>
		Public Sub New()
			MyBase.New()
			' Both flags start at [false], the same values as their DefaultValueAttribute entries.
			' A new object therefore writes neither attribute, and only a flag changed to another
			' member shows up in the XML.
			Me.set_nullsField = update_aradjustmentSet_nulls.[false]
			Me.externalkeyField = update_aradjustmentExternalkey.[false]
		End Sub

		''' <remarks/>
		Public Property customerid() As String
			Get
				Return Me.customeridField
			End Get
			Set(value As String)
				Me.customeridField = value
			End Set
		End Property

		''' <remarks/>
		Public Property datecreated() As datecreated
			Get
				Return Me.datecreatedField
			End Get
			Set(value As datecreated)
				Me.datecreatedField = value
			End Set
		End Property

		''' <remarks/>
		Public Property dateposted() As dateposted
			Get
				Return Me.datepostedField
			End Get
			Set(value As dateposted)
				Me.datepostedField = value
			End Set
		End Property

		''' <remarks/>
		Public Property adjustmentno() As String
			Get
				Return Me.adjustmentnoField
			End Get
			Set(value As String)
				Me.adjustmentnoField = value
			End Set
		End Property

		''' <remarks/>
		Public Property invoiceno() As String
			Get
				Return Me.invoicenoField
			End Get
			Set(value As String)
				Me.invoicenoField = value
			End Set
		End Property

		''' <remarks/>
		Public Property description() As String
			Get
				Return Me.descriptionField
			End Get
			Set(value As String)
				Me.descriptionField = value
			End Set
		End Property

		''' <remarks/>
		Public Property currency() As String
			Get
				Return Me.currencyField
			End Get
			Set(value As String)
				Me.currencyField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlElementAttribute("exchrate", GetType(String)), _
		System.Xml.Serialization.XmlElementAttribute("exchratedate", GetType(exchratedate)), _
		System.Xml.Serialization.XmlElementAttribute("exchratetype", GetType(String)), _
		System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemsElementName")> _
		Public Property Items() As Object()
			Get
				Return Me.itemsField
			End Get
			Set(value As Object())
				Me.itemsField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlElementAttribute("ItemsElementName"), System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public Property ItemsElementName() As ItemsChoiceType18()
			Get
				Return Me.itemsElementNameField
			End Get
			Set(value As ItemsChoiceType18())
				Me.itemsElementNameField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlArrayItemAttribute("lineitem", GetType(lineitem), IsNullable:=False), _
		System.Xml.Serialization.XmlArrayItemAttribute("updatelineitem", GetType(updatelineitem), IsNullable:=False)> _
		Public Property updatearadjustmentitems() As Object()
			Get
				' Returns the array itself. Entries can be added or replaced in place before
				' serializing, but their types must still be lineitem or updatelineitem.
				Return Me.updatearadjustmentitemsField
			End Get
			Set(value As Object())
				Me.updatearadjustmentitemsField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlAttributeAttribute()> _
		Public Property key() As String
			Get
				Return Me.keyField
			End Get
			Set(value As String)
				Me.keyField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlAttributeAttribute(), _
		System.ComponentModel.DefaultValueAttribute(update_aradjustmentSet_nulls.[false])> _
		Public Property set_nulls() As update_aradjustmentSet_nulls
			Get
				' Because of the DefaultValueAttribute, reading a document that has no set_nulls
				' attribute leaves this at the [false] set in the constructor.
				Return Me.set_nullsField
			End Get
			Set(value As update_aradjustmentSet_nulls)
				Me.set_nullsField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlAttributeAttribute(), _
		System.ComponentModel.DefaultValueAttribute(update_aradjustmentExternalkey.[false])> _
		Public Property externalkey() As update_aradjustmentExternalkey
			Get
				Return Me.externalkeyField
			End Get
			Set(value As update_aradjustmentExternalkey)
				Me.externalkeyField = value
			End Set
		End Property

	End Class

	''' <remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
	System.SerializableAttribute(), _
	System.Diagnostics.DebuggerStepThroughAttribute(), _
	System.ComponentModel.DesignerCategoryAttribute("code"), _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
	System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
	Public Class delete_aradjustment

		''' <summary>
		''' Delete request made up only of attributes: key names the record, and externalkey is a
		''' flag. The element has no children.
		''' </summary>
		Private keyField As String

		Private externalkeyField As delete_aradjustmentExternalkey

		''' <remarks/>
		Public Sub New()
			MyBase.New()
			' Sets the flag to the declared default so that an untouched delete request writes
			' only the key attribute.
			Me.externalkeyField = delete_aradjustmentExternalkey.[false]
		End Sub

		''' <remarks/>
		<System.Xml.Serialization.XmlAttributeAttribute()> _
		Public Property key() As String
			Get
				Return Me.keyField
			End Get
			Set(value As String)
				Me.keyField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlAttributeAttribute(), _
		System.ComponentModel.DefaultValueAttribute(delete_aradjustmentExternalkey.[false])> _
		Public Property externalkey() As delete_aradjustmentExternalkey
			Get
				Return Me.externalkeyField
			End Get
			Set(value As delete_aradjustmentExternalkey)
				Me.externalkeyField = value
			End Set
		End Property

	End Class

	''' <remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
	System.SerializableAttribute(), _
	System.Diagnostics.DebuggerStepThroughAttribute(), _
	System.ComponentModel.DesignerCategoryAttribute("code"), _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
	System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
	Public Class get_aradjustment

		''' <summary>
		''' Same attribute-only shape as delete_aradjustment, but a different root element name and
		''' its own enum type for externalkey, so the two classes cannot share flag values.
		''' </summary>
		Private keyField As String

		Private externalkeyField As get_aradjustmentExternalkey

		''' <remarks/>
		Public Sub New()
			MyBase.New()
			' Matches the DefaultValueAttribute below, so the externalkey attribute is left out
			' unless it is changed.
			Me.externalkeyField = get_aradjustmentExternalkey.[false]
		End Sub

		''' <remarks/>
		<System.Xml.Serialization.XmlAttributeAttribute()> _
		Public Property key() As String
			Get
				Return Me.keyField
			End Get
			Set(value As String)
				Me.keyField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlAttributeAttribute(), _
		System.ComponentModel.DefaultValueAttribute(get_aradjustmentExternalkey.[false])> _
		Public Property externalkey() As get_aradjustmentExternalkey
			Get
				Return Me.externalkeyField
			End Get
			Set(value As get_aradjustmentExternalkey)
				Me.externalkeyField = value
			End Set
		End Property

	End Class

	''' <remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
	System.SerializableAttribute(), _
	System.Diagnostics.DebuggerStepThroughAttribute(), _
	System.ComponentModel.DesignerCategoryAttribute("code"), _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
	System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
	Public Class create_apaccountlabel

		''' <summary>
		''' Create form of an account label. All six text values are child elements, and only
		''' ignoreduplicates is written as an attribute.
		''' </summary>
		Private glaccountnoField As String

		Private accountlabelField As String

		Private descriptionField As String

		Private offsetglaccountnoField As String

		Private statusField As String

		Private externalidField As String

		''' <summary>
		''' Enum flag written as the ignoreduplicates attribute of the root element. It is left out
		''' while it still holds the default [false].
		''' </summary>
		Private ignoreduplicatesField As create_apaccountlabelIgnoreduplicates

		''' <remarks/>
		Public Sub New()
			MyBase.New()
			' Matches the default declared on ignoreduplicates, so a new object writes no
			' ignoreduplicates attribute.
			Me.ignoreduplicatesField = create_apaccountlabelIgnoreduplicates.[false]
		End Sub

		''' <remarks/>
		Public Property glaccountno() As String
			Get
				Return Me.glaccountnoField
			End Get
			Set(value As String)
				Me.glaccountnoField = value
			End Set
		End Property

		''' <remarks/>
		Public Property accountlabel() As String
			Get
				Return Me.accountlabelField
			End Get
			Set(value As String)
				Me.accountlabelField = value
			End Set
		End Property

		''' <remarks/>
		Public Property description() As String
			Get
				Return Me.descriptionField
			End Get
			Set(value As String)
				Me.descriptionField = value
			End Set
		End Property

		''' <remarks/>
		Public Property offsetglaccountno() As String
			Get
				Return Me.offsetglaccountnoField
			End Get
			Set(value As String)
				Me.offsetglaccountnoField = value
			End Set
		End Property

		''' <remarks/>
		Public Property status() As String
			Get
				Return Me.statusField
			End Get
			Set(value As String)
				Me.statusField = value
			End Set
		End Property

		''' <remarks/>
		Public Property externalid() As String
			Get
				Return Me.externalidField
			End Get
			Set(value As String)
				Me.externalidField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlAttributeAttribute(), _
		System.ComponentModel.DefaultValueAttribute(create_apaccountlabelIgnoreduplicates.[false])> _
		Public Property ignoreduplicates() As create_apaccountlabelIgnoreduplicates
			Get
				Return Me.ignoreduplicatesField
			End Get
			Set(value As create_apaccountlabelIgnoreduplicates)
				Me.ignoreduplicatesField = value
			End Set
		End Property

	End Class

	''' <remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
	System.SerializableAttribute(), _
	System.Diagnostics.DebuggerStepThroughAttribute(), _
	System.ComponentModel.DesignerCategoryAttribute("code"), _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
	System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
	Public Class update_apaccountlabel

		''' <summary>
		''' Update form of the account label. Here accountlabel is an attribute on the root element,
		''' while in create_apaccountlabel it is a child element, so copying values between the two
		''' types moves the label from an element to an attribute.
		''' </summary>
		Private glaccountnoField As String

		Private descriptionField As String

		Private offsetglaccountnoField As String

		Private statusField As String

		''' <summary>
		''' Holds the value written as the accountlabel attribute, which names the label being
		''' updated. A null value leaves out the attribute.
		''' </summary>
		Private accountlabelField As String

		Private set_nullsField As update_apaccountlabelSet_nulls

		Private externalkeyField As update_apaccountlabelExternalkey

		''' <remarks/>
		Public Sub New()
			MyBase.New()
			' Both flags are set to [false] to match their DefaultValueAttribute entries, so only
			' flags the caller changes show up.
			Me.set_nullsField = update_apaccountlabelSet_nulls.[false]
			Me.externalkeyField = update_apaccountlabelExternalkey.[false]
		End Sub

		''' <remarks/>
		Public Property glaccountno() As String
			Get
				Return Me.glaccountnoField
			End Get
			Set(value As String)
				Me.glaccountnoField = value
			End Set
		End Property

		''' <remarks/>
		Public Property description() As String
			Get
				Return Me.descriptionField
			End Get
			Set(value As String)
				Me.descriptionField = value
			End Set
		End Property

		''' <remarks/>
		Public Property offsetglaccountno() As String
			Get
				Return Me.offsetglaccountnoField
			End Get
			Set(value As String)
				Me.offsetglaccountnoField = value
			End Set
		End Property

		''' <remarks/>
		Public Property status() As String
			Get
				Return Me.statusField
			End Get
			Set(value As String)
				Me.statusField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlAttributeAttribute()> _
		Public Property accountlabel() As String
			Get
				Return Me.accountlabelField
			End Get
			Set(value As String)
				Me.accountlabelField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlAttributeAttribute(), _
		System.ComponentModel.DefaultValueAttribute(update_apaccountlabelSet_nulls.[false])> _
		Public Property set_nulls() As update_apaccountlabelSet_nulls
			Get
				' The DefaultValueAttribute on this property is what lets the serializer skip the
				' attribute. It works only while the constructor default above matches it.
				Return Me.set_nullsField
			End Get
			Set(value As update_apaccountlabelSet_nulls)
				Me.set_nullsField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlAttributeAttribute(), _
		System.ComponentModel.DefaultValueAttribute(update_apaccountlabelExternalkey.[false])> _
		Public Property externalkey() As update_apaccountlabelExternalkey
			Get
				Return Me.externalkeyField
			End Get
			Set(value As update_apaccountlabelExternalkey)
				Me.externalkeyField = value
			End Set
		End Property

	End Class

	''' <remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
	System.SerializableAttribute(), _
	System.Diagnostics.DebuggerStepThroughAttribute(), _
	System.ComponentModel.DesignerCategoryAttribute("code"), _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
	System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
	Public Class delete_apaccountlabel

		''' <summary>
		''' The label is identified by the accountlabel attribute, not by a key. Together with
		''' externalkey, it is the whole content of the element.
		''' </summary>
		Private accountlabelField As String

		Private externalkeyField As delete_apaccountlabelExternalkey

		''' <remarks/>
		Public Sub New()
			MyBase.New()
			' Keeps the flag equal to its declared default, so a plain delete request writes only
			' accountlabel.
			Me.externalkeyField = delete_apaccountlabelExternalkey.[false]
		End Sub

		''' <remarks/>
		<System.Xml.Serialization.XmlAttributeAttribute()> _
		Public Property accountlabel() As String
			Get
				Return Me.accountlabelField
			End Get
			Set(value As String)
				Me.accountlabelField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlAttributeAttribute(), _
		System.ComponentModel.DefaultValueAttribute(delete_apaccountlabelExternalkey.[false])> _
		Public Property externalkey() As delete_apaccountlabelExternalkey
			Get
				Return Me.externalkeyField
			End Get
			Set(value As delete_apaccountlabelExternalkey)
				Me.externalkeyField = value
			End Set
		End Property

	End Class

	''' <remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
	System.SerializableAttribute(), _
	System.Diagnostics.DebuggerStepThroughAttribute(), _
	System.ComponentModel.DesignerCategoryAttribute("code"), _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
	System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
	Public Class create_araccountlabel

		''' <summary>
		''' Create form for the receivables side. It has the same layout as create_apaccountlabel
		''' plus a taxcode element.
		''' </summary>
		Private glaccountnoField As String

		Private accountlabelField As String

		Private descriptionField As String

		Private offsetglaccountnoField As String

		Private statusField As String

		Private externalidField As String

		''' <summary>
		''' Written after externalid because of declaration order. This is the only element member
		''' that create_apaccountlabel does not have.
		''' </summary>
		Private taxcodeField As String

		Private ignoreduplicatesField As create_araccountlabelIgnoreduplicates

		''' <remarks/>
		Public Sub New()
			MyBase.New()
			' Matches the DefaultValueAttribute on ignoreduplicates, so the attribute is left out
			' until it is changed.
			Me.ignoreduplicatesField = create_araccountlabelIgnoreduplicates.[false]
		End Sub

		''' <remarks/>
		Public Property glaccountno() As String
			Get
				Return Me.glaccountnoField
			End Get
			Set(value As String)
				Me.glaccountnoField = value
			End Set
		End Property

		''' <remarks/>
		Public Property accountlabel() As String
			Get
				Return Me.accountlabelField
			End Get
			Set(value As String)
				Me.accountlabelField = value
			End Set
		End Property

		''' <remarks/>
		Public Property description() As String
			Get
				Return Me.descriptionField
			End Get
			Set(value As String)
				Me.descriptionField = value
			End Set
		End Property

		''' <remarks/>
		Public Property offsetglaccountno() As String
			Get
				Return Me.offsetglaccountnoField
			End Get
			Set(value As String)
				Me.offsetglaccountnoField = value
			End Set
		End Property

		''' <remarks/>
		Public Property status() As String
			Get
				Return Me.statusField
			End Get
			Set(value As String)
				Me.statusField = value
			End Set
		End Property

		''' <remarks/>
		Public Property externalid() As String
			Get
				Return Me.externalidField
			End Get
			Set(value As String)
				Me.externalidField = value
			End Set
		End Property

		''' <remarks/>
		Public Property taxcode() As String
			Get
				Return Me.taxcodeField
			End Get
			Set(value As String)
				Me.taxcodeField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlAttributeAttribute(), _
		System.ComponentModel.DefaultValueAttribute(create_araccountlabelIgnoreduplicates.[false])> _
		Public Property ignoreduplicates() As create_araccountlabelIgnoreduplicates
			Get
				Return Me.ignoreduplicatesField
			End Get
			Set(value As create_araccountlabelIgnoreduplicates)
				Me.ignoreduplicatesField = value
			End Set
		End Property

	End Class

	''' <remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
	System.SerializableAttribute(), _
	System.Diagnostics.DebuggerStepThroughAttribute(), _
	System.ComponentModel.DesignerCategoryAttribute("code"), _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
	System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
	Public Class update_araccountlabel

		''' <summary>
		''' Update form for the receivables label. Like update_apaccountlabel, accountlabel is a
		''' root attribute, and taxcode is an extra child element.
		''' </summary>
		Private glaccountnoField As String

		Private descriptionField As String

		Private offsetglaccountnoField As String

		Private statusField As String

		''' <summary>
		''' Written between status and the attributes. Attributes always go on the start tag, so the
		''' element order only affects glaccountno through taxcode.
		''' </summary>
		Private taxcodeField As String

		''' <summary>
		''' Attribute that names the label to update. Unlike the create form, it is not written as
		''' an element.
		''' </summary>
		Private accountlabelField As String

		Private set_nullsField As update_araccountlabelSet_nulls

		Private externalkeyField As update_araccountlabelExternalkey

		''' <remarks/>
		Public Sub New()
			MyBase.New()
			' Both flags start at their declared defaults so neither attribute is written by
			' default.
			Me.set_nullsField = update_araccountlabelSet_nulls.[false]
			Me.externalkeyField = update_araccountlabelExternalkey.[false]
		End Sub

		''' <remarks/>
		Public Property glaccountno() As String
			Get
				Return Me.glaccountnoField
			End Get
			Set(value As String)
				Me.glaccountnoField = value
			End Set
		End Property

		''' <remarks/>
		Public Property description() As String
			Get
				Return Me.descriptionField
			End Get
			Set(value As String)
				Me.descriptionField = value
			End Set
		End Property

		''' <remarks/>
		Public Property offsetglaccountno() As String
			Get
				Return Me.offsetglaccountnoField
			End Get
			Set(value As String)
				Me.offsetglaccountnoField = value
			End Set
		End Property

		''' <remarks/>
		Public Property status() As String
			Get
				Return Me.statusField
			End Get
			Set(value As String)
				Me.statusField = value
			End Set
		End Property

		''' <remarks/>
		Public Property taxcode() As String
			Get
				Return Me.taxcodeField
			End Get
			Set(value As String)
				Me.taxcodeField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlAttributeAttribute()> _
		Public Property accountlabel() As String
			Get
				Return Me.accountlabelField
			End Get
			Set(value As String)
				Me.accountlabelField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlAttributeAttribute(), _
		System.ComponentModel.DefaultValueAttribute(update_araccountlabelSet_nulls.[false])> _
		Public Property set_nulls() As update_araccountlabelSet_nulls
			Get
				Return Me.set_nullsField
			End Get
			Set(value As update_araccountlabelSet_nulls)
				Me.set_nullsField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlAttributeAttribute(), _
		System.ComponentModel.DefaultValueAttribute(update_araccountlabelExternalkey.[false])> _
		Public Property externalkey() As update_araccountlabelExternalkey
			Get
				Return Me.externalkeyField
			End Get
			Set(value As update_araccountlabelExternalkey)
				Me.externalkeyField = value
			End Set
		End Property

	End Class

	''' <remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
	System.SerializableAttribute(), _
	System.Diagnostics.DebuggerStepThroughAttribute(), _
	System.ComponentModel.DesignerCategoryAttribute("code"), _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
	System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
	Public Class delete_araccountlabel

		''' <summary>
		''' Attribute-only delete request. The label and the externalkey flag are the whole element.
		''' </summary>
		Private accountlabelField As String

		Private externalkeyField As delete_araccountlabelExternalkey

		''' <remarks/>
		Public Sub New()
			MyBase.New()
			' Same default-matching setup as the other delete requests, so only accountlabel
			' appears unless the flag is changed.
			Me.externalkeyField = delete_araccountlabelExternalkey.[false]
		End Sub

		''' <remarks/>
		<System.Xml.Serialization.XmlAttributeAttribute()> _
		Public Property accountlabel() As String
			Get
				Return Me.accountlabelField
			End Get
			Set(value As String)
				Me.accountlabelField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlAttributeAttribute(), _
		System.ComponentModel.DefaultValueAttribute(delete_araccountlabelExternalkey.[false])> _
		Public Property externalkey() As delete_araccountlabelExternalkey
			Get
				Return Me.externalkeyField
			End Get
			Set(value As delete_araccountlabelExternalkey)
				Me.externalkeyField = value
			End Set
		End Property

	End Class

	''' <remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
	System.SerializableAttribute(), _
	System.Diagnostics.DebuggerStepThroughAttribute(), _
	System.ComponentModel.DesignerCategoryAttribute("code"), _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
	System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
	Public Class create_arpaymentbatch

		''' <summary>
		''' Batch for receivables payments. Its children come out in this order: batchtitle, the
		''' bank or fund element, datecreated, every create_arpayment, then every apply_arpayment.
		''' </summary>
		Private batchtitleField As String

		''' <summary>
		''' One value written under one of two element names, bankaccountid or undepfundsacct,
		''' chosen by itemElementNameField. Example: Item = "CHK01" with ItemElementName set to the
		''' member for undepfundsacct writes an undepfundsacct element containing CHK01.
		''' </summary>
		Private itemField As String

		''' <summary>
		''' This is a plain enum, not a Nullable one, so a new object holds the enum's zero member
		''' until it is assigned. It should be set together with Item so the value is not written
		''' under an unintended element name.
		''' </summary>
		Private itemElementNameField As ItemChoiceType17

		Private datecreatedField As datecreated

		''' <summary>
		''' Each entry is written as a sibling create_arpayment element with no wrapper. All of them
		''' are written before any apply_arpayment element.
		''' </summary>
		Private create_arpaymentField() As create_arpayment

		''' <summary>
		''' Repeated apply_arpayment elements, written after the create_arpayment entries. A null
		''' array writes none.
		''' </summary>
		Private apply_arpaymentField() As apply_arpayment

		''' <remarks/>
		Public Property batchtitle() As String
			Get
				Return Me.batchtitleField
			End Get
			Set(value As String)
				Me.batchtitleField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlElementAttribute("bankaccountid", GetType(String)), _
		System.Xml.Serialization.XmlElementAttribute("undepfundsacct", GetType(String)), _
		System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")> _
		Public Property Item() As String
			Get
				Return Me.itemField
			End Get
			Set(value As String)
				Me.itemField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public Property ItemElementName() As ItemChoiceType17
			Get
				Return Me.itemElementNameField
			End Get
			Set(value As ItemChoiceType17)
				Me.itemElementNameField = value
			End Set
		End Property

		''' <remarks/>
		Public Property datecreated() As datecreated
			Get
				Return Me.datecreatedField
			End Get
			Set(value As datecreated)
				Me.datecreatedField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlElementAttribute("create_arpayment")> _
		Public Property create_arpayment() As create_arpayment()
			Get
				Return Me.create_arpaymentField
			End Get
			Set(value As create_arpayment())
				Me.create_arpaymentField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlElementAttribute("apply_arpayment")> _
		Public Property apply_arpayment() As apply_arpayment()
			Get
				Return Me.apply_arpaymentField
			End Get
			Set(value As apply_arpayment())
				Me.apply_arpaymentField = value
			End Set
		End Property

	End Class

	''' <remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
	System.SerializableAttribute(), _
	System.Diagnostics.DebuggerStepThroughAttribute(), _
	System.ComponentModel.DesignerCategoryAttribute("code"), _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
	System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
	Public Class create_arpayment

		''' <summary>
		''' A single payment. It can be written as a root element or nested inside
		''' create_arpaymentbatch, and it uses the same XML element name either way.
		''' </summary>
		Private customeridField As String

		''' <summary>
		''' Amounts are strings, so the text is sent as given, for example "125.50", and nothing
		''' here checks it against the arpaymentitem amounts.
		''' </summary>
		Private paymentamountField As String

		Private translatedamountField As String

		''' <summary>
		''' A single value under one of three element names: bankaccountid, batchkey or
		''' undepfundsacct. The name comes from itemElementNameField. This choice has a batchkey
		''' option that the batch-level choice does not have.
		''' </summary>
		Private itemField As String

		''' <summary>
		''' This enum type is separate from the ItemChoiceType17 type that create_arpaymentbatch
		''' uses, so the two selectors cannot be assigned to each other even where the names
		''' overlap.
		''' </summary>
		Private itemElementNameField As ItemChoiceType18

		Private refidField As String

		Private overpaylocidField As String

		Private overpaydeptidField As String

		''' <summary>
		''' An object of the datereceived type, written as a nested element. A null value writes no
		''' element.
		''' </summary>
		Private datereceivedField As datereceived

		Private paymentmethodField As String

		Private basecurrField As String

		Private currencyField As String

		''' <summary>
		''' Exchange-rate values. Index i is written under the element named by
		''' itemsElementNameField(i), in the same way as the adjustment classes.
		''' </summary>
		Private itemsField() As Object

		''' <summary>
		''' This array must line up with itemsField in length and order, and it uses
		''' ItemsChoiceType19.
		''' </summary>
		Private itemsElementNameField() As ItemsChoiceType19

		Private authcodeField As String

		''' <summary>
		''' Each entry is written as a separate arpaymentitem element with no wrapper element. Each
		''' entry pairs an invoice key with the amount applied to it.
		''' </summary>
		Private arpaymentitemField() As arpaymentitem

		''' <summary>
		''' The element name for each entry comes from its runtime type, with no choice enum: an
		''' onlineachpayment object becomes an onlineachpayment element, and an onlinecardpayment
		''' object becomes an onlinecardpayment element. Both kinds can be mixed in one array, and
		''' the entries are written after the arpaymentitem elements.
		''' </summary>
		Private items1Field() As Object

		''' <remarks/>
		Public Property customerid() As String
			Get
				Return Me.customeridField
			End Get
			Set(value As String)
				Me.customeridField = value
			End Set
		End Property

		''' <remarks/>
		Public Property paymentamount() As String
			Get
				Return Me.paymentamountField
			End Get
			Set(value As String)
				Me.paymentamountField = value
			End Set
		End Property

		''' <remarks/>
		Public Property translatedamount() As String
			Get
				Return Me.translatedamountField
			End Get
			Set(value As String)
				Me.translatedamountField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlElementAttribute("bankaccountid", GetType(String)), _
		System.Xml.Serialization.XmlElementAttribute("batchkey", GetType(String)), _
		System.Xml.Serialization.XmlElementAttribute("undepfundsacct", GetType(String)), _
		System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")> _
		Public Property Item() As String
			Get
				Return Me.itemField
			End Get
			Set(value As String)
				Me.itemField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public Property ItemElementName() As ItemChoiceType18
			Get
				Return Me.itemElementNameField
			End Get
			Set(value As ItemChoiceType18)
				Me.itemElementNameField = value
			End Set
		End Property

		''' <remarks/>
		Public Property refid() As String
			Get
				Return Me.refidField
			End Get
			Set(value As String)
				Me.refidField = value
			End Set
		End Property

		''' <remarks/>
		Public Property overpaylocid() As String
			Get
				Return Me.overpaylocidField
			End Get
			Set(value As String)
				Me.overpaylocidField = value
			End Set
		End Property

		''' <remarks/>
		Public Property overpaydeptid() As String
			Get
				Return Me.overpaydeptidField
			End Get
			Set(value As String)
				Me.overpaydeptidField = value
			End Set
		End Property

		''' <remarks/>
		Public Property datereceived() As datereceived
			Get
				Return Me.datereceivedField
			End Get
			Set(value As datereceived)
				Me.datereceivedField = value
			End Set
		End Property

		''' <remarks/>
		Public Property paymentmethod() As String
			Get
				Return Me.paymentmethodField
			End Get
			Set(value As String)
				Me.paymentmethodField = value
			End Set
		End Property

		''' <remarks/>
		Public Property basecurr() As String
			Get
				Return Me.basecurrField
			End Get
			Set(value As String)
				Me.basecurrField = value
			End Set
		End Property

		''' <remarks/>
		Public Property currency() As String
			Get
				Return Me.currencyField
			End Get
			Set(value As String)
				Me.currencyField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlElementAttribute("exchrate", GetType(String)), _
		System.Xml.Serialization.XmlElementAttribute("exchratedate", GetType(exchratedate)), _
		System.Xml.Serialization.XmlElementAttribute("exchratetype", GetType(String)), _
		System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemsElementName")> _
		Public Property Items() As Object()
			Get
				Return Me.itemsField
			End Get
			Set(value As Object())
				Me.itemsField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlElementAttribute("ItemsElementName"), System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public Property ItemsElementName() As ItemsChoiceType19()
			Get
				Return Me.itemsElementNameField
			End Get
			Set(value As ItemsChoiceType19())
				Me.itemsElementNameField = value
			End Set
		End Property

		''' <remarks/>
		Public Property authcode() As String
			Get
				Return Me.authcodeField
			End Get
			Set(value As String)
				Me.authcodeField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlElementAttribute("arpaymentitem")> _
		Public Property arpaymentitem() As arpaymentitem()
			Get
				Return Me.arpaymentitemField
			End Get
			Set(value As arpaymentitem())
				Me.arpaymentitemField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlElementAttribute("onlineachpayment", GetType(onlineachpayment)), _
		System.Xml.Serialization.XmlElementAttribute("onlinecardpayment", GetType(onlinecardpayment))> _
		Public Property Items1() As Object()
			Get
				' Any entry that is neither of the two declared types cannot be serialized,
				' because the attributes on this property declare only those two.
				Return Me.items1Field
			End Get
			Set(value As Object())
				Me.items1Field = value
			End Set
		End Property

	End Class

	''' <remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
	System.SerializableAttribute(), _
	System.Diagnostics.DebuggerStepThroughAttribute(), _
	System.ComponentModel.DesignerCategoryAttribute("code"), _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
	System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
	Public Class arpaymentitem

		''' <summary>
		''' When this is nested in create_arpayment, its element name comes from that property's
		''' XmlElementAttribute. The root attribute here applies only when it is serialized on its
		''' own.
		''' </summary>
		Private invoicekeyField As String

		''' <summary>
		''' Written as text exactly as set. The serializer does not parse or round it.
		''' </summary>
		Private amountField As String

		''' <remarks/>
		Public Property invoicekey() As String
			Get
				Return Me.invoicekeyField
			End Get
			Set(value As String)
				Me.invoicekeyField = value
			End Set
		End Property

		''' <remarks/>
		Public Property amount() As String
			Get
				Return Me.amountField
			End Get
			Set(value As String)
				Me.amountField = value
			End Set
		End Property

	End Class

	''' <remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
	System.SerializableAttribute(), _
	System.Diagnostics.DebuggerStepThroughAttribute(), _
	System.ComponentModel.DesignerCategoryAttribute("code"), _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
	System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
	Public Class onlineachpayment

		''' <summary>
		''' Bank-transfer details, all stored as strings. Each non-null field is written as a child
		''' element in declaration order.
		''' </summary>
		Private banknameField As String

		Private accounttypeField As String

		Private accountnumberField As String

		Private routingnumberField As String

		Private accountholderField As String

		''' <summary>
		''' Stored as a string, not a Boolean, so the exact text the caller assigns is what appears
		''' in the usedefaultaccount element.
		''' </summary>
		Private usedefaultaccountField As String

		''' <remarks/>
		Public Property bankname() As String
			Get
				Return Me.banknameField
			End Get
			Set(value As String)
				Me.banknameField = value
			End Set
		End Property

		''' <remarks/>
		Public Property accounttype() As String
			Get
				Return Me.accounttypeField
			End Get
			Set(value As String)
				Me.accounttypeField = value
			End Set
		End Property

		''' <remarks/>
		Public Property accountnumber() As String
			Get
				Return Me.accountnumberField
			End Get
			Set(value As String)
				Me.accountnumberField = value
			End Set
		End Property

		''' <remarks/>
		Public Property routingnumber() As String
			Get
				Return Me.routingnumberField
			End Get
			Set(value As String)
				Me.routingnumberField = value
			End Set
		End Property

		''' <remarks/>
		Public Property accountholder() As String
			Get
				Return Me.accountholderField
			End Get
			Set(value As String)
				Me.accountholderField = value
			End Set
		End Property

		''' <remarks/>
		Public Property usedefaultaccount() As String
			Get
				Return Me.usedefaultaccountField
			End Get
			Set(value As String)
				Me.usedefaultaccountField = value
			End Set
		End Property

	End Class

	''' <remarks/>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
	System.SerializableAttribute(), _
	System.Diagnostics.DebuggerStepThroughAttribute(), _
	System.ComponentModel.DesignerCategoryAttribute("code"), _
	System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://tempuri.org/api.v2.1"), _
	System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=False)> _
	Public Class onlinecardpayment

		''' <summary>
		''' Card details as plain strings, except expirydate, which is a nested object.
		''' </summary>
		Private cardnumField As String

		''' <summary>
		''' An object of the expirydate type, written as a nested element between cardnum and
		''' cardtype.
		''' </summary>
		Private expirydateField As expirydate

		Private cardtypeField As String

		Private securitycodeField As String

		''' <summary>
		''' Stored as text, so the value goes out as it was set, with no Boolean conversion.
		''' </summary>
		Private usedefaultcardField As String

		''' <remarks/>
		Public Property cardnum() As String
			Get
				Return Me.cardnumField
			End Get
			Set(value As String)
				Me.cardnumField = value
			End Set
		End Property

		''' <remarks/>
		Public Property expirydate() As expirydate
			Get
				Return Me.expirydateField
			End Get
			Set(value As expirydate)
				Me.expirydateField = value
			End Set
		End Property

		''' <remarks/>
		Public Property cardtype() As String
			Get
				Return Me.cardtypeField
			End Get
			Set(value As String)
				Me.cardtypeField = value
			End Set
		End Property

		''' <remarks/>
		Public Property securitycode() As String
			Get
				Return Me.securitycodeField
			End Get
			Set(value As String)
				Me.securitycodeField = value
			End Set
		End Property

		''' <remarks/>
		Public Property usedefaultcard() As String
			Get
				Return Me.usedefaultcardField
			End Get
			Set(value As String)
				Me.usedefaultcardField = value
			End Set
		End Property

	End Class

End Namespace
