' Holds one create_taxdetail request so XmlSerializer can turn it into XML and read it back. The
' class becomes a root element of that name with no namespace, and each property becomes a child
' element of the same name. Callers set the properties they need and pass the object to the
' serializer; a property left as Nothing writes no element. The class has no constructor and no
' checks, so every field starts as Nothing and any value assigned goes into the XML unchanged.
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
	Partial Public Class create_taxdetail
		
		''' <summary>
		''' The thirteen backing fields map one to one onto the public properties below.
		''' XmlSerializer reads and writes through those properties, so renaming a property renames
		''' its XML element, while renaming a field changes nothing in the output.
		''' </summary>
		Private detailidField As detailid
		
		Private descriptionField As description
		
		Private taxtypeField As taxtype
		
		Private valueField As value
		
		''' <summary>
		''' Nothing here keeps mintaxable below maxtaxable or mintax below maxtax; each pair is
		''' stored and serialized exactly as assigned.
		''' </summary>
		Private mintaxableField As mintaxable
		
		Private maxtaxableField As maxtaxable
		
		Private includeField As include
		
		Private mintaxField As mintax
		
		Private maxtaxField As maxtax
		
		Private glaccountnoField As glaccountno
		
		Private accountlabelField As accountlabel
		
		Private taxauthorityField As taxauthority
		
		Private statusField As status
		
		Public Property detailid() As detailid
			Get
				Return Me.detailidField
			End Get
			Set(ByVal value As detailid)
				Me.detailidField = value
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
		
		Public Property taxtype() As taxtype
			Get
				Return Me.taxtypeField
			End Get
			Set(ByVal value As taxtype)
				Me.taxtypeField = value
			End Set
		End Property
		
		''' <summary>
		''' Inside this setter the name value means the parameter, not the property or the type, so
		''' the assignment stores the incoming argument.
		''' </summary>
		Public Property value() As value
			Get
				Return Me.valueField
			End Get
			Set(ByVal value As value)
				Me.valueField = value
			End Set
		End Property
		
		Public Property mintaxable() As mintaxable
			Get
				Return Me.mintaxableField
			End Get
			Set(ByVal value As mintaxable)
				Me.mintaxableField = value
			End Set
		End Property
		
		Public Property maxtaxable() As maxtaxable
			Get
				Return Me.maxtaxableField
			End Get
			Set(ByVal value As maxtaxable)
				Me.maxtaxableField = value
			End Set
		End Property
		
		Public Property include() As include
			Get
				Return Me.includeField
			End Get
			Set(ByVal value As include)
				Me.includeField = value
			End Set
		End Property
		
		Public Property mintax() As mintax
			Get
				Return Me.mintaxField
			End Get
			Set(ByVal value As mintax)
				Me.mintaxField = value
			End Set
		End Property
		
		Public Property maxtax() As maxtax
			Get
				Return Me.maxtaxField
			End Get
			Set(ByVal value As maxtax)
				Me.maxtaxField = value
			End Set
		End Property
		
		Public Property glaccountno() As glaccountno
			Get
				Return Me.glaccountnoField
			End Get
			Set(ByVal value As glaccountno)
				Me.glaccountnoField = value
			End Set
		End Property
		
		Public Property accountlabel() As accountlabel
			Get
				Return Me.accountlabelField
			End Get
			Set(ByVal value As accountlabel)
				Me.accountlabelField = value
			End Set
		End Property
		
		Public Property taxauthority() As taxauthority
			Get
				Return Me.taxauthorityField
			End Get
			Set(ByVal value As taxauthority)
				Me.taxauthorityField = value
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
	End Class
	
End Namespace
