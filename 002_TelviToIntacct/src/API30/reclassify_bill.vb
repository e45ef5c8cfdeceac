' Holds the values for one reclassify_bill element. A key attribute is written on the root, and
' the other properties become child elements. Unlike create_bill, datedue and termname are two
' ordinary elements here rather than a choice array, so both can be set at once. Every property is
' a bare get/set with no checks.
Imports System.Xml.Serialization

Namespace API30
	
	''' <summary>
	''' The root tag is the class name in no namespace, and each property name becomes a child tag.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
	 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
	Public Class reclassify_bill
		
		Private billnoField As billno
		
		Private referencenoField As referenceno
		
		Private descriptionField As description
		
		Private termnameField As termname
		
		Private datedueField As datedue
		
		Private recpaydateField As recpaydate
		
		Private paypriorityField As paypriority
		
		Private onholdField As onhold
		
		''' <summary>
		''' A single reclassifyitems object, not an array; its own type decides how the items inside
		''' are laid out.
		''' </summary>
		Private reclassifyitemsField As reclassifyitems
		
		Private keyField As String
		
		Public Property billno() As billno
			Get
				Return Me.billnoField
			End Get
			Set
				Me.billnoField = value
			End Set
		End Property
		
		Public Property referenceno() As referenceno
			Get
				Return Me.referencenoField
			End Get
			Set
				Me.referencenoField = value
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
		
		Public Property termname() As termname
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
		
		Public Property recpaydate() As recpaydate
			Get
				Return Me.recpaydateField
			End Get
			Set
				Me.recpaydateField = value
			End Set
		End Property
		
		Public Property paypriority() As paypriority
			Get
				Return Me.paypriorityField
			End Get
			Set
				Me.paypriorityField = value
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
		
		Public Property reclassifyitems() As reclassifyitems
			Get
				Return Me.reclassifyitemsField
			End Get
			Set
				Me.reclassifyitemsField = value
			End Set
		End Property
		
		''' <summary>
		''' key is an XML attribute on reclassify_bill rather than a child element; a Nothing key
		''' leaves the attribute out.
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
	End Class
	
End Namespace
