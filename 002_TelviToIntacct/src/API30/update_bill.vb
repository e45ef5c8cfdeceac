' Holds the values for one update_bill element. key, set_nulls and externalkey are attributes of
' the root, and the remaining properties become child elements. Every property is a bare get/set
' with no checks. The two flag attributes start at false and are written only when changed, and
' updatebillitems can mix whole lineitem entries with updatelineitem entries in one list.
Imports System.Xml.Serialization

Namespace API30
	
	''' <summary>
	''' No element name is given, so the root tag is the class name in no namespace.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
	 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
	Public Class update_bill
		
		Private vendoridField As vendorid
		
		Private datecreatedField As datecreated
		
		Private datedueField As datedue
		
		Private termnameField As termname
		
		Private billnoField As billno
		
		Private ponumberField As ponumber
		
		Private onholdField As onhold
		
		Private descriptionField As description
		
		Private paytoField As payto
		
		Private returntoField As returnto
		
		Private currencyField As currency
		
		Private itemsField() As Object
		
		Private customfieldsField() As customfield
		
		''' <summary>
		''' Object-typed because it may hold both lineitem and updatelineitem entries side by side.
		''' </summary>
		Private updatebillitemsField() As Object
		
		Private keyField As String
		
		''' <summary>
		''' Starts at false to match the DefaultValue on set_nulls. If the two ever differed, a
		''' fresh instance would write the attribute even though nobody set it.
		''' </summary>
		Private set_nullsField As update_billSet_nulls = update_billSet_nulls.[false]
		
		Private externalkeyField As update_billExternalkey = update_billExternalkey.[false]
		
		Public Property vendorid() As vendorid
			Get
				Return Me.vendoridField
			End Get
			Set
				Me.vendoridField = value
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
		
		Public Property datedue() As datedue
			Get
				Return Me.datedueField
			End Get
			Set
				Me.datedueField = value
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
		
		Public Property billno() As billno
			Get
				Return Me.billnoField
			End Get
			Set
				Me.billnoField = value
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
		
		Public Property onhold() As onhold
			Get
				Return Me.onholdField
			End Get
			Set
				Me.onholdField = value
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
		
		Public Property currency() As currency
			Get
				Return Me.currencyField
			End Get
			Set
				Me.currencyField = value
			End Set
		End Property
		
		''' <summary>
		''' Each entry's runtime type picks its tag among exchrate, exchratedate and exchratetype,
		''' and the entries are written in array order. An entry of another type makes serialization
		''' throw.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute("exchrate", GetType(exchrate)),  _
		 System.Xml.Serialization.XmlElementAttribute("exchratedate", GetType(exchratedate)),  _
		 System.Xml.Serialization.XmlElementAttribute("exchratetype", GetType(exchratetype))>  _
		Public Property Items() As Object()
			Get
				Return Me.itemsField
			End Get
			Set
				Me.itemsField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
		Public Property customfields() As customfield()
			Get
				Return Me.customfieldsField
			End Get
			Set
				Me.customfieldsField = value
			End Set
		End Property
		
		''' <summary>
		''' Written as an updatebillitems wrapper. Each entry's runtime type picks its tag, lineitem
		''' or updatelineitem, in array order, and an entry of any other type makes serialization
		''' throw. On reading, each child is deserialized into the class its tag names.
		''' </summary>
		<System.Xml.Serialization.XmlArrayItemAttribute("lineitem", GetType(lineitem), IsNullable:=false),  _
		 System.Xml.Serialization.XmlArrayItemAttribute("updatelineitem", GetType(updatelineitem), IsNullable:=false)>  _
		Public Property updatebillitems() As Object()
			Get
				Return Me.updatebillitemsField
			End Get
			Set
				Me.updatebillitemsField = value
			End Set
		End Property
		
		''' <summary>
		''' key is written as an attribute of the root, not a child element; Nothing omits it.
		''' </summary>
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
		''' XmlSerializer leaves out an attribute whose value equals its DefaultValue. set_nulls is
		''' therefore written only when it differs from false, and a missing attribute reads back as
		''' false.
		''' </summary>
		<System.ComponentModel.DefaultValueAttribute(update_billSet_nulls.[false]),  _
		 System.Xml.Serialization.XmlAttributeAttribute()>  _
		Public Property set_nulls() As update_billSet_nulls
			Get
				Return Me.set_nullsField
			End Get
			Set
				Me.set_nullsField = value
			End Set
		End Property
		
		''' <summary>
		''' Follows the same rule as set_nulls: omitted unless changed from false, and kept in step
		''' with the field initialiser.
		''' </summary>
		<System.ComponentModel.DefaultValueAttribute(update_billExternalkey.[false]),  _
		 System.Xml.Serialization.XmlAttributeAttribute()>  _
		Public Property externalkey() As update_billExternalkey
			Get
				Return Me.externalkeyField
			End Get
			Set
				Me.externalkeyField = value
			End Set
		End Property
	End Class
	
End Namespace
