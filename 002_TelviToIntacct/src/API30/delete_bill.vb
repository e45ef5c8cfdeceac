' Describes a delete_bill element that carries no children, only a key attribute and an
' externalkey flag attribute. The flag stays out of the XML unless it is changed from false.
Imports System.Xml.Serialization

Namespace API30
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
	 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
	Public Class delete_bill
		
		Private keyField As String
		
		''' <summary>
		''' Initialised to false to match the DefaultValue on the property, so an untouched instance
		''' writes no externalkey attribute.
		''' </summary>
		Private externalkeyField As delete_billExternalkey = delete_billExternalkey.[false]
		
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
		''' XmlSerializer skips an attribute whose value equals its DefaultValue. externalkey
		''' therefore appears only when set to something other than false, and a missing attribute
		''' reads back as false.
		''' </summary>
		<System.ComponentModel.DefaultValueAttribute(delete_billExternalkey.[false]),  _
		 System.Xml.Serialization.XmlAttributeAttribute()>  _
		Public Property externalkey() As delete_billExternalkey
			Get
				Return Me.externalkeyField
			End Get
			Set
				Me.externalkeyField = value
			End Set
		End Property
	End Class
	
End Namespace
