' Wraps several create_bill requests in one create_billbatch root. The batch title and creation
' date it carries are separate from each bill's own datecreated.
Imports System.Xml.Serialization

Namespace API30
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
	 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
	Public Class create_billbatch
		
		Private batchtitleField As batchtitle
		
		Private datecreatedField As datecreated
		
		Private create_billField() As create_bill
		
		Public Property batchtitle() As batchtitle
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
		''' Each bill is written as a create_bill child directly under the batch, in array order,
		''' because XmlElement flattens the array instead of adding a wrapper element.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute("create_bill")>  _
		Public Property create_bill() As create_bill()
			Get
				Return Me.create_billField
			End Get
			Set
				Me.create_billField = value
			End Set
		End Property
	End Class
	
End Namespace
