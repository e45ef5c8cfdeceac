''' <summary>
''' Holds an office address and phone number tied to a string officialId: street lines, room, city,
''' state, zip, phone and an office type. Every property carries WC_DataStructure(True) and its
''' setter stores the value then raises OnPropertyChanged with its name. Nothing here limits how
''' many offices share one officialId.
''' </summary>
Public Class WC_CapWiz_RepOffice
	Inherits WC_DataStructureBase

	Dim mint_ID As Integer = 0
	Dim mstr_officialId As String = ""
	Dim mstr_city As String = ""
	Dim mstr_state As String = ""
	''' <summary>
	''' zip is a string, so leading zeros survive: "01234" stays five characters, where an integer
	''' would drop to 1234.
	''' </summary>
	Dim mstr_zip As String = ""
	''' <summary>
	''' One phone string per office, stored as assigned with no formatting or validation.
	''' </summary>
	Dim mstr_phone As String = ""
	''' <summary>
	''' room is kept apart from street1 and street2, so a full address line has to be assembled from
	''' them by the caller.
	''' </summary>
	Dim mstr_room As String = ""
	Dim mstr_street1 As String = ""
	Dim mstr_street2 As String = ""
	''' <summary>
	''' officeType is free text; no setter restricts its values.
	''' </summary>
	Dim mstr_officeType As String = ""

	<WC_DataStructure(True)>
	Public Property ID() As Integer
		Get
			Return mint_ID
		End Get
		Set(value As Integer)
			mint_ID = value
			OnPropertyChanged("ID")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property officialId() As String
		Get
			Return mstr_officialId
		End Get
		Set(value As String)
			mstr_officialId = value
			OnPropertyChanged("officialId")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property city() As String
		Get
			Return mstr_city
		End Get
		Set(value As String)
			mstr_city = value
			OnPropertyChanged("city")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property state() As String
		Get
			Return mstr_state
		End Get
		Set(value As String)
			mstr_state = value
			OnPropertyChanged("state")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property zip() As String
		Get
			Return mstr_zip
		End Get
		Set(value As String)
			mstr_zip = value
			OnPropertyChanged("zip")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property phone() As String
		Get
			Return mstr_phone
		End Get
		Set(value As String)
			mstr_phone = value
			OnPropertyChanged("phone")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property room() As String
		Get
			Return mstr_room
		End Get
		Set(value As String)
			mstr_room = value
			OnPropertyChanged("room")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property street1() As String
		Get
			Return mstr_street1
		End Get
		Set(value As String)
			mstr_street1 = value
			OnPropertyChanged("street1")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property street2() As String
		Get
			Return mstr_street2
		End Get
		Set(value As String)
			mstr_street2 = value
			OnPropertyChanged("street2")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property officeType() As String
		Get
			Return mstr_officeType
		End Get
		Set(value As String)
			mstr_officeType = value
			OnPropertyChanged("officeType")
		End Set
	End Property
End Class
