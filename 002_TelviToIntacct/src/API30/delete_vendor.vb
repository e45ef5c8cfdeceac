' Describes a delete_vendor element with no children, only attributes. vendorid here is a plain
' String attribute, unlike the vendorid element type the bill classes use.
Imports System.Xml.Serialization

Namespace API30
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
	 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
	Public Class delete_vendor
		
		Private vendoridField As String
		
		''' <summary>
		''' Initialised to false to match the DefaultValue on externalkey, so a new instance writes
		''' no such attribute.
		''' </summary>
		Private externalkeyField As delete_vendorExternalkey = delete_vendorExternalkey.[false]
		
		<System.Xml.Serialization.XmlAttributeAttribute()>  _
		Public Property vendorid() As String
			Get
				Return Me.vendoridField
			End Get
			Set
				Me.vendoridField = value
			End Set
		End Property
		
		''' <summary>
		''' The attribute is omitted whenever its value equals the DefaultValue of false, and when
		''' it is absent on reading, the field keeps false.
		''' </summary>
		<System.ComponentModel.DefaultValueAttribute(delete_vendorExternalkey.[false]),  _
		 System.Xml.Serialization.XmlAttributeAttribute()>  _
		Public Property externalkey() As delete_vendorExternalkey
			Get
				Return Me.externalkeyField
			End Get
			Set
				Me.externalkeyField = value
			End Set
		End Property
	End Class
	
End Namespace
