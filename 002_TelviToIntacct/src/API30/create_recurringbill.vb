' Holds the values for one create_recurringbill element for XmlSerializer. Besides vendor,
' contract and currency details, it carries the schedule values startdate, ending, modenew,
' interval and eom. Each sits in its own field, with no rules tying them together. Exchange-rate
' entries go in the Items choice array and the bill lines in recurbillitems, whose entries are
' recurlineitem rather than the lineitem type the single-bill classes use.
Imports System.Xml.Serialization

Namespace API30
	
	''' <summary>
	''' The root tag is the class name in no namespace, and every property name becomes a child tag,
	''' so renames change the XML.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
	 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
	Public Class create_recurringbill
		
		Private vendoridField As vendorid
		
		Private datecreatedField As datecreated
		
		''' <summary>
		''' recordid and docnumber are separate elements; this class neither generates nor checks
		''' either one.
		''' </summary>
		Private recordidField As recordid
		
		Private docnumberField As docnumber
		
		Private descriptionField As description
		
		Private contractidField As contractid
		
		''' <summary>
		''' contractid and contractdesc are independent; setting one does not fill in the other.
		''' </summary>
		Private contractdescField As contractdesc
		
		Private termnameField As termname
		
		Private currencyField As currency
		
		''' <summary>
		''' Object-typed so it can hold any of the three exchange-rate element types declared on
		''' Items.
		''' </summary>
		Private itemsField() As Object
		
		Private statusField As status
		
		Private supdocidField As supdocid
		
		Private paytocontactnameField As paytocontactname
		
		Private returntocontactnameField As returntocontactname
		
		''' <summary>
		''' startdate, ending, interval and eom are stored as given. Nothing here compares startdate
		''' with ending or limits interval, so any combination is serialized unchanged.
		''' </summary>
		Private startdateField As startdate
		
		Private endingField As ending
		
		Private modenewField As modenew
		
		Private intervalField As interval
		
		Private eomField As eom
		
		Private recurbillitemsField() As recurlineitem
		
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
		
		Public Property recordid() As recordid
			Get
				Return Me.recordidField
			End Get
			Set
				Me.recordidField = value
			End Set
		End Property
		
		Public Property docnumber() As docnumber
			Get
				Return Me.docnumberField
			End Get
			Set
				Me.docnumberField = value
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
		
		Public Property contractid() As contractid
			Get
				Return Me.contractidField
			End Get
			Set
				Me.contractidField = value
			End Set
		End Property
		
		Public Property contractdesc() As contractdesc
			Get
				Return Me.contractdescField
			End Get
			Set
				Me.contractdescField = value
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
		
		Public Property currency() As currency
			Get
				Return Me.currencyField
			End Get
			Set
				Me.currencyField = value
			End Set
		End Property
		
		''' <summary>
		''' The runtime type of each entry selects its tag, so an exchratedate instance becomes an
		''' exchratedate element. Entries come out in array order, and any other type makes
		''' serialization throw.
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
		
		Public Property status() As status
			Get
				Return Me.statusField
			End Get
			Set
				Me.statusField = value
			End Set
		End Property
		
		Public Property supdocid() As supdocid
			Get
				Return Me.supdocidField
			End Get
			Set
				Me.supdocidField = value
			End Set
		End Property
		
		Public Property paytocontactname() As paytocontactname
			Get
				Return Me.paytocontactnameField
			End Get
			Set
				Me.paytocontactnameField = value
			End Set
		End Property
		
		Public Property returntocontactname() As returntocontactname
			Get
				Return Me.returntocontactnameField
			End Get
			Set
				Me.returntocontactnameField = value
			End Set
		End Property
		
		Public Property startdate() As startdate
			Get
				Return Me.startdateField
			End Get
			Set
				Me.startdateField = value
			End Set
		End Property
		
		Public Property ending() As ending
			Get
				Return Me.endingField
			End Get
			Set
				Me.endingField = value
			End Set
		End Property
		
		Public Property modenew() As modenew
			Get
				Return Me.modenewField
			End Get
			Set
				Me.modenewField = value
			End Set
		End Property
		
		Public Property interval() As interval
			Get
				Return Me.intervalField
			End Get
			Set
				Me.intervalField = value
			End Set
		End Property
		
		Public Property eom() As eom
			Get
				Return Me.eomField
			End Get
			Set
				Me.eomField = value
			End Set
		End Property
		
		''' <summary>
		''' Written as a recurbillitems wrapper containing one recurlineitem element per entry;
		''' Nothing omits the wrapper.
		''' </summary>
		<System.Xml.Serialization.XmlArrayItemAttribute("recurlineitem", IsNullable:=false)>  _
		Public Property recurbillitems() As recurlineitem()
			Get
				Return Me.recurbillitemsField
			End Get
			Set
				Me.recurbillitemsField = value
			End Set
		End Property
	End Class
	
End Namespace
