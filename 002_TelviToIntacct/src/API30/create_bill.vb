' Holds the values for one create_bill element for XmlSerializer, with plain get/set properties
' over private fields and no checks of its own. Two choice arrays carry alternatives. Items takes
' datedue or termname entries, and Items1 takes the exchange-rate elements, with each entry's
' runtime type choosing its tag. Custom fields and line items are wrapped arrays. create_billbatch
' nests instances of this class when bills are sent together.
Imports System.Xml.Serialization

Namespace API30
	
	''' <summary>
	''' The root element is named after the class in no namespace, and each property name becomes
	''' its child tag, so renaming either changes the XML.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
	 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
	Public Class create_bill
		
		Private vendoridField As vendorid
		
		Private datecreatedField As datecreated
		
		Private datepostedField As dateposted
		
		''' <summary>
		''' Two separate Object arrays are needed because each has its own set of allowed element
		''' types; the names Items and Items1 never appear in the XML, only the element names
		''' declared on them.
		''' </summary>
		Private itemsField() As Object
		
		Private batchkeyField As batchkey
		
		Private billnoField As billno
		
		Private ponumberField As ponumber
		
		Private onholdField As onhold
		
		Private descriptionField As description
		
		Private externalidField As externalid
		
		Private paytoField As payto
		
		Private returntoField As returnto
		
		Private basecurrField As basecurr
		
		Private currencyField As currency
		
		Private items1Field() As Object
		
		Private noglField As nogl
		
		Private customfieldsField() As customfield
		
		Private billitemsField() As lineitem
		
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
		
		''' <summary>
		''' A datedue entry is written as a datedue element and a termname entry as termname.
		''' Nothing here stops a caller from supplying both or neither, and an entry of any other
		''' type makes serialization throw.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute("datedue", GetType(datedue)),  _
		 System.Xml.Serialization.XmlElementAttribute("termname", GetType(termname))>  _
		Public Property Items() As Object()
			Get
				Return Me.itemsField
			End Get
			Set
				Me.itemsField = value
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
		
		Public Property externalid() As externalid
			Get
				Return Me.externalidField
			End Get
			Set
				Me.externalidField = value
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
		''' Uses the same mechanism as Items, but for exchrate, exchratedate and exchratetype. On
		''' reading, matching elements are collected into this array in document order.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute("exchrate", GetType(exchrate)),  _
		 System.Xml.Serialization.XmlElementAttribute("exchratedate", GetType(exchratedate)),  _
		 System.Xml.Serialization.XmlElementAttribute("exchratetype", GetType(exchratetype))>  _
		Public Property Items1() As Object()
			Get
				Return Me.items1Field
			End Get
			Set
				Me.items1Field = value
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
		''' Written as a customfields wrapper holding one customfield element per entry.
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
		''' Written as a billitems wrapper holding one lineitem element per entry; a Nothing array
		''' omits the wrapper.
		''' </summary>
		<System.Xml.Serialization.XmlArrayItemAttribute("lineitem", IsNullable:=false)>  _
		Public Property billitems() As lineitem()
			Get
				Return Me.billitemsField
			End Get
			Set
				Me.billitemsField = value
			End Set
		End Property
	End Class
	
End Namespace
