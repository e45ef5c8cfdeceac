' Maps an element with no namespace that carries four optional string attributes (urgent, high,
' normal, low) and text content. XmlSerializer reads and writes the element only through the
' public properties.
Option Strict Off
Option Explicit On

Imports System
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace API30
	
	''' <summary>
	''' AnonymousType means the class maps to an inline element definition with no named XML type.
	''' IsNullable:=False means a Nothing root is not written with xsi:nil.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
	 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
	Public Class paypriority
		
		Private urgentField As String
		
		Private highField As String
		
		Private normalField As String
		
		Private lowField As String
		
		Private textField() As String
		
		''' <summary>
		''' Each attribute property is written only when its value is not Nothing.
		''' </summary>
		<System.Xml.Serialization.XmlAttributeAttribute()>  _
		Public Property urgent() As String
			Get
				Return Me.urgentField
			End Get
			Set
				Me.urgentField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlAttributeAttribute()>  _
		Public Property high() As String
			Get
				Return Me.highField
			End Get
			Set
				Me.highField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlAttributeAttribute()>  _
		Public Property normal() As String
			Get
				Return Me.normalField
			End Get
			Set
				Me.normalField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlAttributeAttribute()>  _
		Public Property low() As String
			Get
				Return Me.lowField
			End Get
			Set
				Me.lowField = value
			End Set
		End Property
		
		''' <summary>
		''' XmlText on a string array puts each text node of the element into its own entry.
		''' </summary>
		<System.Xml.Serialization.XmlTextAttribute()>  _
		Public Property Text() As String()
			Get
				Return Me.textField
			End Get
			Set
				Me.textField = value
			End Set
		End Property
	End Class
	
End Namespace
