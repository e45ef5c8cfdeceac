' Bundles several create_apadjustment requests under a single create_apadjustmentbatch root,
' together with a batch title and a creation date. The batch date is held apart from the
' datecreated that each adjustment carries.
Imports System.Xml.Serialization

Namespace API30
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
	 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
	Public Class create_apadjustmentbatch
		
		Private batchtitleField As batchtitle
		
		Private datecreatedField As datecreated
		
		Private create_apadjustmentField() As create_apadjustment
		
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
		''' XmlElement on an array flattens it, so each adjustment becomes a create_apadjustment
		''' child directly under the batch, in array order, with no wrapper element. Nothing or an
		''' empty array gives a batch with no adjustments.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute("create_apadjustment")>  _
		Public Property create_apadjustment() As create_apadjustment()
			Get
				Return Me.create_apadjustmentField
			End Get
			Set
				Me.create_apadjustmentField = value
			End Set
		End Property
	End Class
	
End Namespace
