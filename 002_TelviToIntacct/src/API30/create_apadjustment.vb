' Holds the values for one create_apadjustment element so XmlSerializer can turn an instance into
' XML and back. Every property is a bare get/set over its private field, with no validation,
' defaults or cross-checks, so a caller must fill in whatever the receiving side needs before
' serializing. Single values are wrapped in their own small types rather than strings. Repeating
' data sits in three arrays: the exchrate, exchratedate and exchratetype entries in Items, then
' the custom fields and the line items. create_apadjustmentbatch nests instances of this class
' when several are sent together.
Imports System.Xml.Serialization

Namespace API30
	
	''' <summary>
	''' No element name is given, so the root element takes the class name and sits in no namespace.
	''' Each property name likewise becomes its child tag, so renaming the class or a property
	''' changes the XML it reads and writes.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
	 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
	Public Class create_apadjustment
		
		Private vendoridField As vendorid
		
		Private datecreatedField As datecreated
		
		Private datepostedField As dateposted
		
		Private batchkeyField As batchkey
		
		Private adjustmentnoField As adjustmentno
		
		Private billnoField As billno
		
		Private descriptionField As description
		
		Private externalidField As externalid
		
		Private basecurrField As basecurr
		
		Private currencyField As currency
		
		''' <summary>
		''' Typed as Object because it holds a mix of three element types; the attributes on Items
		''' decide how each entry is written.
		''' </summary>
		Private itemsField() As Object
		
		Private noglField As nogl
		
		Private customfieldsField() As customfield
		
		Private apadjustmentitemsField() As lineitem
		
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
		
		Public Property dateposted() As dateposted
			Get
				Return Me.datepostedField
			End Get
			Set
				Me.datepostedField = value
			End Set
		End Property
		
		Public Property batchkey() As batchkey
			Get
				Return Me.batchkeyField
			End Get
			Set
				Me.batchkeyField = value
			End Set
		End Property
		
		Public Property adjustmentno() As adjustmentno
			Get
				Return Me.adjustmentnoField
			End Get
			Set
				Me.adjustmentnoField = value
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
		
		Public Property description() As description
			Get
				Return Me.descriptionField
			End Get
			Set
				Me.descriptionField = value
			End Set
		End Property
		
		Public Property externalid() As externalid
			Get
				Return Me.externalidField
			End Get
			Set
				Me.externalidField = value
			End Set
		End Property
		
		Public Property basecurr() As basecurr
			Get
				Return Me.basecurrField
			End Get
			Set
				Me.basecurrField = value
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
		''' The runtime type of each entry picks its element name, so an exchrate instance becomes
		''' an exchrate element. Entries are written as siblings in array order, and an entry of any
		''' other type makes serialization throw.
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
		
		Public Property nogl() As nogl
			Get
				Return Me.noglField
			End Get
			Set
				Me.noglField = value
			End Set
		End Property
		
		''' <summary>
		''' Written as a customfields wrapper with one customfield child per entry.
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
		
		''' <summary>
		''' Wrapped in an apadjustmentitems element with one lineitem child per entry; leaving the
		''' array as Nothing drops the wrapper entirely.
		''' </summary>
		<System.Xml.Serialization.XmlArrayItemAttribute("lineitem", IsNullable:=false)>  _
		Public Property apadjustmentitems() As lineitem()
			Get
				Return Me.apadjustmentitemsField
			End Get
			Set
				Me.apadjustmentitemsField = value
			End Set
		End Property
	End Class
	
End Namespace
