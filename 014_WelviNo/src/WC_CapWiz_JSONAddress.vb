''' <summary>
''' Holds a postal address: attention line, two street lines, city, state, a postcode split into
''' postCode and postCodePlus, a numeric address type, and a nested country object. Each setter
''' stores the value and then raises OnPropertyChanged with the property's name; unlike the record
''' classes beside it, none of its properties carries the WC_DataStructure attribute.
''' </summary>
Public Class WC_CapWiz_JSONAddress
	Inherits WC_DataStructureBase
	Dim mint_addressTypeId As Integer = 0
	Dim mstr_attentionTo As String = ""
	Dim mstr_city As String = ""
	Dim mstr_postCode As String = ""
	''' <summary>
	''' Kept apart from mstr_postCode; nothing here joins the two, so callers that need one combined
	''' code must build it themselves.
	''' </summary>
	Dim mstr_postCodePlus As String = ""
	Dim mstr_state As String = ""
	Dim mstr_street1 As String = ""
	Dim mstr_street2 As String = ""
	''' <summary>
	''' Created with the address, so country is never Nothing on a new instance; only assigning
	''' Nothing through the setter makes the getter return Nothing.
	''' </summary>
	Dim mobj_country As New WC_CapWiz_JSONCountry

	Public Property addressTypeId() As Integer
		Get
			Return mint_addressTypeId
		End Get
		Set(value As Integer)
			mint_addressTypeId = value
			OnPropertyChanged("addressTypeId")
		End Set
	End Property
	Public Property attentionTo() As String
		Get
			Return mstr_attentionTo
		End Get
		Set(value As String)
			mstr_attentionTo = value
			OnPropertyChanged("attentionTo")
		End Set
	End Property
	Public Property city() As String
		Get
			Return mstr_city
		End Get
		Set(value As String)
			mstr_city = value
			OnPropertyChanged("city")
		End Set
	End Property
	Public Property postCode() As String
		Get
			Return mstr_postCode
		End Get
		Set(value As String)
			mstr_postCode = value
			OnPropertyChanged("postCode")
		End Set
	End Property
	Public Property postCodePlus() As String
		Get
			Return mstr_postCodePlus
		End Get
		Set(value As String)
			mstr_postCodePlus = value
			OnPropertyChanged("postCodePlus")
		End Set
	End Property
	Public Property state() As String
		Get
			Return mstr_state
		End Get
		Set(value As String)
			mstr_state = value
			OnPropertyChanged("state")
		End Set
	End Property
	Public Property street1() As String
		Get
			Return mstr_street1
		End Get
		Set(value As String)
			mstr_street1 = value
			OnPropertyChanged("street1")
		End Set
	End Property
	Public Property street2() As String
		Get
			Return mstr_street2
		End Get
		Set(value As String)
			mstr_street2 = value
			OnPropertyChanged("street2")
		End Set
	End Property
	Public Property country() As WC_CapWiz_JSONCountry
		Get
			Return mobj_country
		End Get
		Set(value As WC_CapWiz_JSONCountry)
			mobj_country = value
			OnPropertyChanged("country")
		End Set
	End Property
End Class
