' Defines seven price list request elements as classes that XmlSerializer can read and write, each
' as a root element with no namespace. Each create class carries an ignoreduplicates attribute
' that starts as [false] and is left out of the XML while it stays [false]. The update classes
' have no such attribute and instead name an existing record through a String attribute. Callers
' build one object, set only the properties they want sent, and serialize it; properties left as
' Nothing produce no element. In both invpricelistentry classes a single Item property holds
' either an itemid or a productlineid element, and the runtime type of the value decides which.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace API30
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
	 System.Xml.Serialization.XmlRootAttribute(Namespace:="", IsNullable:=false)>  _
	Partial Public Class create_sopricelist
		
		''' <summary>
		''' Child elements normally come out in the order these members are declared: name,
		''' datefrom, dateto, status. ignoreduplicates is an attribute, so it sits on the root
		''' element and is not part of that sequence.
		''' </summary>
		Private nameField As name
		
		Private datefromField As datefrom
		
		Private datetoField As dateto
		
		Private statusField As status
		
		''' <summary>
		''' Typed as an enum that belongs to this class rather than as Boolean, so the attribute
		''' text is the enum member's name.
		''' </summary>
		Private ignoreduplicatesField As create_sopricelistIgnoreduplicates
		
		''' <summary>
		''' Starting the field at [false] keeps a new object equal to the DefaultValue declared on
		''' the property, so serializing an untouched instance writes no ignoreduplicates attribute.
		''' Without this line the field would hold the enum's zero value, which need not be [false].
		''' </summary>
		Public Sub New()
			MyBase.New
			' The brackets around false are needed because False is a VB keyword; they let the
			' enum member keep that exact name.
			Me.ignoreduplicatesField = create_sopricelistIgnoreduplicates.[false]
		End Sub
		
		Public Property name() As name
			Get
				Return Me.nameField
			End Get
			Set(ByVal value As name)
				Me.nameField = value
			End Set
		End Property
		
		Public Property datefrom() As datefrom
			Get
				Return Me.datefromField
			End Get
			Set(ByVal value As datefrom)
				Me.datefromField = value
			End Set
		End Property
		
		Public Property dateto() As dateto
			Get
				Return Me.datetoField
			End Get
			Set(ByVal value As dateto)
				Me.datetoField = value
			End Set
		End Property
		
		Public Property status() As status
			Get
				Return Me.statusField
			End Get
			Set(ByVal value As status)
				Me.statusField = value
			End Set
		End Property
		
		''' <summary>
		''' DefaultValue makes XmlSerializer skip the attribute whenever the value equals [false].
		''' Setting any other member writes the attribute on the root element. Reading XML that has
		''' no such attribute leaves the constructor's [false] in place.
		''' </summary>
		<System.Xml.Serialization.XmlAttributeAttribute(),  _
		 System.ComponentModel.DefaultValueAttribute(create_sopricelistIgnoreduplicates.[false])>  _
		Public Property ignoreduplicates() As create_sopricelistIgnoreduplicates
			Get
				Return Me.ignoreduplicatesField
			End Get
			Set(ByVal value As create_sopricelistIgnoreduplicates)
				Me.ignoreduplicatesField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
	 System.Xml.Serialization.XmlRootAttribute(Namespace:="", IsNullable:=false)>  _
	Partial Public Class create_popricelist
		
		''' <summary>
		''' Same elements and the same default handling as create_sopricelist, but this class is a
		''' separate root element and uses its own ignoreduplicates enum type.
		''' </summary>
		Private nameField As name
		
		Private datefromField As datefrom
		
		Private datetoField As dateto
		
		Private statusField As status
		
		Private ignoreduplicatesField As create_popricelistIgnoreduplicates
		
		''' <summary>
		''' As in create_sopricelist, a new instance matches the declared default, so
		''' ignoreduplicates is omitted until it is changed.
		''' </summary>
		Public Sub New()
			MyBase.New
			Me.ignoreduplicatesField = create_popricelistIgnoreduplicates.[false]
		End Sub
		
		Public Property name() As name
			Get
				Return Me.nameField
			End Get
			Set(ByVal value As name)
				Me.nameField = value
			End Set
		End Property
		
		Public Property datefrom() As datefrom
			Get
				Return Me.datefromField
			End Get
			Set(ByVal value As datefrom)
				Me.datefromField = value
			End Set
		End Property
		
		Public Property dateto() As dateto
			Get
				Return Me.datetoField
			End Get
			Set(ByVal value As dateto)
				Me.datetoField = value
			End Set
		End Property
		
		Public Property status() As status
			Get
				Return Me.statusField
			End Get
			Set(ByVal value As status)
				Me.statusField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlAttributeAttribute(),  _
		 System.ComponentModel.DefaultValueAttribute(create_popricelistIgnoreduplicates.[false])>  _
		Public Property ignoreduplicates() As create_popricelistIgnoreduplicates
			Get
				Return Me.ignoreduplicatesField
			End Get
			Set(ByVal value As create_popricelistIgnoreduplicates)
				Me.ignoreduplicatesField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
	 System.Xml.Serialization.XmlRootAttribute(Namespace:="", IsNullable:=false)>  _
	Partial Public Class create_invpricelistentry
		
		''' <summary>
		''' Only this create class has pricelistid; update_invpricelistentry has no such element and
		''' carries the recordno attribute instead.
		''' </summary>
		Private pricelistidField As pricelistid
		
		''' <summary>
		''' Declared as Object so one slot can hold either element type listed on the Item property.
		''' With Option Strict Off any value compiles here, so a wrong type is only caught when
		''' XmlSerializer runs.
		''' </summary>
		Private itemField As Object
		
		Private datefromField As datefrom
		
		Private datetoField As dateto
		
		''' <summary>
		''' Nothing ties minimum_quantity to maximum_quantity or datefrom to dateto; any pair is
		''' written as assigned, including one where the first is larger.
		''' </summary>
		Private minimum_quantityField As minimum_quantity
		
		Private maximum_quantityField As maximum_quantity
		
		Private valueField As value
		
		Private valuetypeField As valuetype
		
		Private fixedField As fixed
		
		Private statusField As status
		
		Private ignoreduplicatesField As create_invpricelistentryIgnoreduplicates
		
		''' <summary>
		''' Same default handling as the price list classes: the attribute stays out of the XML
		''' until it is set to something other than [false].
		''' </summary>
		Public Sub New()
			MyBase.New
			Me.ignoreduplicatesField = create_invpricelistentryIgnoreduplicates.[false]
		End Sub
		
		Public Property pricelistid() As pricelistid
			Get
				Return Me.pricelistidField
			End Get
			Set(ByVal value As pricelistid)
				Me.pricelistidField = value
			End Set
		End Property
		
		''' <summary>
		''' XmlSerializer picks the element name from the runtime type: an itemid instance is
		''' written as an itemid element and a productlineid instance as a productlineid element.
		''' When reading, whichever of the two appears is stored here. Any other type makes
		''' serialization throw InvalidOperationException, and Nothing writes neither element.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute("itemid", GetType(itemid)),  _
		 System.Xml.Serialization.XmlElementAttribute("productlineid", GetType(productlineid))>  _
		Public Property Item() As Object
			Get
				Return Me.itemField
			End Get
			Set(ByVal value As Object)
				Me.itemField = value
			End Set
		End Property
		
		Public Property datefrom() As datefrom
			Get
				Return Me.datefromField
			End Get
			Set(ByVal value As datefrom)
				Me.datefromField = value
			End Set
		End Property
		
		Public Property dateto() As dateto
			Get
				Return Me.datetoField
			End Get
			Set(ByVal value As dateto)
				Me.datetoField = value
			End Set
		End Property
		
		Public Property minimum_quantity() As minimum_quantity
			Get
				Return Me.minimum_quantityField
			End Get
			Set(ByVal value As minimum_quantity)
				Me.minimum_quantityField = value
			End Set
		End Property
		
		Public Property maximum_quantity() As maximum_quantity
			Get
				Return Me.maximum_quantityField
			End Get
			Set(ByVal value As maximum_quantity)
				Me.maximum_quantityField = value
			End Set
		End Property
		
		Public Property value() As value
			Get
				Return Me.valueField
			End Get
			Set(ByVal value As value)
				Me.valueField = value
			End Set
		End Property
		
		Public Property valuetype() As valuetype
			Get
				Return Me.valuetypeField
			End Get
			Set(ByVal value As valuetype)
				Me.valuetypeField = value
			End Set
		End Property
		
		Public Property fixed() As fixed
			Get
				Return Me.fixedField
			End Get
			Set(ByVal value As fixed)
				Me.fixedField = value
			End Set
		End Property
		
		Public Property status() As status
			Get
				Return Me.statusField
			End Get
			Set(ByVal value As status)
				Me.statusField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlAttributeAttribute(),  _
		 System.ComponentModel.DefaultValueAttribute(create_invpricelistentryIgnoreduplicates.[false])>  _
		Public Property ignoreduplicates() As create_invpricelistentryIgnoreduplicates
			Get
				Return Me.ignoreduplicatesField
			End Get
			Set(ByVal value As create_invpricelistentryIgnoreduplicates)
				Me.ignoreduplicatesField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
	 System.Xml.Serialization.XmlRootAttribute(Namespace:="", IsNullable:=false)>  _
	Partial Public Class update_invpricelistentry
		
		''' <summary>
		''' Has the elements of create_invpricelistentry except pricelistid, and no ignoreduplicates
		''' attribute. There is no constructor, so every field starts as Nothing and only the
		''' properties the caller sets reach the XML.
		''' </summary>
		Private itemField As Object
		
		Private datefromField As datefrom
		
		Private datetoField As dateto
		
		Private minimum_quantityField As minimum_quantity
		
		Private maximum_quantityField As maximum_quantity
		
		Private valueField As value
		
		Private valuetypeField As valuetype
		
		Private fixedField As fixed
		
		Private statusField As status
		
		''' <summary>
		''' The only String member, serialized as an attribute on the root element rather than as a
		''' child element.
		''' </summary>
		Private recordnoField As String
		
		''' <summary>
		''' Same itemid or productlineid choice as in create_invpricelistentry: the runtime type of
		''' the assigned value decides the element name, and any other type fails at serialization.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute("itemid", GetType(itemid)),  _
		 System.Xml.Serialization.XmlElementAttribute("productlineid", GetType(productlineid))>  _
		Public Property Item() As Object
			Get
				Return Me.itemField
			End Get
			Set(ByVal value As Object)
				Me.itemField = value
			End Set
		End Property
		
		Public Property datefrom() As datefrom
			Get
				Return Me.datefromField
			End Get
			Set(ByVal value As datefrom)
				Me.datefromField = value
			End Set
		End Property
		
		Public Property dateto() As dateto
			Get
				Return Me.datetoField
			End Get
			Set(ByVal value As dateto)
				Me.datetoField = value
			End Set
		End Property
		
		Public Property minimum_quantity() As minimum_quantity
			Get
				Return Me.minimum_quantityField
			End Get
			Set(ByVal value As minimum_quantity)
				Me.minimum_quantityField = value
			End Set
		End Property
		
		Public Property maximum_quantity() As maximum_quantity
			Get
				Return Me.maximum_quantityField
			End Get
			Set(ByVal value As maximum_quantity)
				Me.maximum_quantityField = value
			End Set
		End Property
		
		Public Property value() As value
			Get
				Return Me.valueField
			End Get
			Set(ByVal value As value)
				Me.valueField = value
			End Set
		End Property
		
		Public Property valuetype() As valuetype
			Get
				Return Me.valuetypeField
			End Get
			Set(ByVal value As valuetype)
				Me.valuetypeField = value
			End Set
		End Property
		
		Public Property fixed() As fixed
			Get
				Return Me.fixedField
			End Get
			Set(ByVal value As fixed)
				Me.fixedField = value
			End Set
		End Property
		
		Public Property status() As status
			Get
				Return Me.statusField
			End Get
			Set(ByVal value As status)
				Me.statusField = value
			End Set
		End Property
		
		''' <summary>
		''' Left as Nothing, recordno is omitted entirely, so the XML then carries no record
		''' reference. Nothing here checks its format.
		''' </summary>
		<System.Xml.Serialization.XmlAttributeAttribute()>  _
		Public Property recordno() As String
			Get
				Return Me.recordnoField
			End Get
			Set(ByVal value As String)
				Me.recordnoField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
	 System.Xml.Serialization.XmlRootAttribute(Namespace:="", IsNullable:=false)>  _
	Partial Public Class create_vsoepricelist
		
		''' <summary>
		''' Unlike the other price list create classes, this one has description and isdefault
		''' elements and no datefrom or dateto.
		''' </summary>
		Private nameField As name
		
		Private descriptionField As description
		
		Private statusField As status
		
		Private isdefaultField As isdefault
		
		Private ignoreduplicatesField As create_vsoepricelistIgnoreduplicates
		
		Public Sub New()
			MyBase.New
			' Keeps ignoreduplicates at the declared default, so a new instance writes no such
			' attribute until it is changed.
			Me.ignoreduplicatesField = create_vsoepricelistIgnoreduplicates.[false]
		End Sub
		
		Public Property name() As name
			Get
				Return Me.nameField
			End Get
			Set(ByVal value As name)
				Me.nameField = value
			End Set
		End Property
		
		Public Property description() As description
			Get
				Return Me.descriptionField
			End Get
			Set(ByVal value As description)
				Me.descriptionField = value
			End Set
		End Property
		
		Public Property status() As status
			Get
				Return Me.statusField
			End Get
			Set(ByVal value As status)
				Me.statusField = value
			End Set
		End Property
		
		Public Property isdefault() As isdefault
			Get
				Return Me.isdefaultField
			End Get
			Set(ByVal value As isdefault)
				Me.isdefaultField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlAttributeAttribute(),  _
		 System.ComponentModel.DefaultValueAttribute(create_vsoepricelistIgnoreduplicates.[false])>  _
		Public Property ignoreduplicates() As create_vsoepricelistIgnoreduplicates
			Get
				Return Me.ignoreduplicatesField
			End Get
			Set(ByVal value As create_vsoepricelistIgnoreduplicates)
				Me.ignoreduplicatesField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
	 System.Xml.Serialization.XmlRootAttribute(Namespace:="", IsNullable:=false)>  _
	Partial Public Class create_vsoeitempricelist
		
		Private pricelistidField As pricelistid
		
		Private itemidField As itemid
		
		Private currencyField As currency
		
		Private valuebaseField As valuebase
		
		''' <summary>
		''' Array properties marked with XmlArrayItem serialize as a wrapper element named after the
		''' property, holding one child per entry. For example, a two-entry percentbase array writes
		''' a percentbase element with two category children. A Nothing array writes no wrapper
		''' element.
		''' </summary>
		Private percentbaseField() As category
		
		Private percentofField As percentof
		
		Private statusField As status
		
		''' <summary>
		''' priceentries follows the same wrapping, with each entry written as a priceentry child
		''' inside a priceentries element.
		''' </summary>
		Private priceentriesField() As priceentry
		
		Private ignoreduplicatesField As create_vsoeitempricelistIgnoreduplicates
		
		Public Sub New()
			MyBase.New
			' Same default handling as the other create classes: ignoreduplicates is omitted from
			' the XML until it is set to something other than [false].
			Me.ignoreduplicatesField = create_vsoeitempricelistIgnoreduplicates.[false]
		End Sub
		
		Public Property pricelistid() As pricelistid
			Get
				Return Me.pricelistidField
			End Get
			Set(ByVal value As pricelistid)
				Me.pricelistidField = value
			End Set
		End Property
		
		Public Property itemid() As itemid
			Get
				Return Me.itemidField
			End Get
			Set(ByVal value As itemid)
				Me.itemidField = value
			End Set
		End Property
		
		Public Property currency() As currency
			Get
				Return Me.currencyField
			End Get
			Set(ByVal value As currency)
				Me.currencyField = value
			End Set
		End Property
		
		Public Property valuebase() As valuebase
			Get
				Return Me.valuebaseField
			End Get
			Set(ByVal value As valuebase)
				Me.valuebaseField = value
			End Set
		End Property
		
		''' <summary>
		''' The getter returns the stored array itself, so editing its elements after assignment
		''' changes what is later serialized. Assigning a new array replaces the whole list.
		''' </summary>
		<System.Xml.Serialization.XmlArrayItemAttribute("category", IsNullable:=false)>  _
		Public Property percentbase() As category()
			Get
				Return Me.percentbaseField
			End Get
			Set(ByVal value As category())
				Me.percentbaseField = value
			End Set
		End Property
		
		Public Property percentof() As percentof
			Get
				Return Me.percentofField
			End Get
			Set(ByVal value As percentof)
				Me.percentofField = value
			End Set
		End Property
		
		Public Property status() As status
			Get
				Return Me.statusField
			End Get
			Set(ByVal value As status)
				Me.statusField = value
			End Set
		End Property
		
		''' <summary>
		''' When reading, the serializer builds this array from the priceentry children it finds
		''' under a priceentries element.
		''' </summary>
		<System.Xml.Serialization.XmlArrayItemAttribute("priceentry", IsNullable:=false)>  _
		Public Property priceentries() As priceentry()
			Get
				Return Me.priceentriesField
			End Get
			Set(ByVal value As priceentry())
				Me.priceentriesField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlAttributeAttribute(),  _
		 System.ComponentModel.DefaultValueAttribute(create_vsoeitempricelistIgnoreduplicates.[false])>  _
		Public Property ignoreduplicates() As create_vsoeitempricelistIgnoreduplicates
			Get
				Return Me.ignoreduplicatesField
			End Get
			Set(ByVal value As create_vsoeitempricelistIgnoreduplicates)
				Me.ignoreduplicatesField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
	 System.Xml.Serialization.XmlRootAttribute(Namespace:="", IsNullable:=false)>  _
	Partial Public Class update_vsoeitempricelist
		
		''' <summary>
		''' Carries only percentbase, percentof, status and priceentries as elements. There is no
		''' pricelistid, itemid, currency, valuebase or ignoreduplicates; the record is addressed
		''' through the key attribute instead.
		''' </summary>
		Private percentbaseField() As category
		
		Private percentofField As percentof
		
		Private statusField As status
		
		Private priceentriesField() As priceentry
		
		Private keyField As String
		
		<System.Xml.Serialization.XmlArrayItemAttribute("category", IsNullable:=false)>  _
		Public Property percentbase() As category()
			Get
				Return Me.percentbaseField
			End Get
			Set(ByVal value As category())
				Me.percentbaseField = value
			End Set
		End Property
		
		Public Property percentof() As percentof
			Get
				Return Me.percentofField
			End Get
			Set(ByVal value As percentof)
				Me.percentofField = value
			End Set
		End Property
		
		Public Property status() As status
			Get
				Return Me.statusField
			End Get
			Set(ByVal value As status)
				Me.statusField = value
			End Set
		End Property
		
		''' <summary>
		''' Same wrapper-and-child layout as on create_vsoeitempricelist, so both classes produce
		''' the same priceentries structure.
		''' </summary>
		<System.Xml.Serialization.XmlArrayItemAttribute("priceentry", IsNullable:=false)>  _
		Public Property priceentries() As priceentry()
			Get
				Return Me.priceentriesField
			End Get
			Set(ByVal value As priceentry())
				Me.priceentriesField = value
			End Set
		End Property
		
		''' <summary>
		''' key is written as an attribute on the root element and is omitted when Nothing. Nothing
		''' here checks its content.
		''' </summary>
		<System.Xml.Serialization.XmlAttributeAttribute()>  _
		Public Property key() As String
			Get
				Return Me.keyField
			End Get
			Set(ByVal value As String)
				Me.keyField = value
			End Set
		End Property
	End Class
	
End Namespace
