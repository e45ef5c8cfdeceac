''' <summary>
''' Describes one official with a string officialId, name, title, party, office, district, links,
''' seat, rank, term and chamber label. Every property is marked WC_DataStructure(True) and its
''' setter stores the value then raises OnPropertyChanged under the property's name. Besides ID,
''' officialId is the one field it shares with WC_CapWiz_ProfileOfficial and WC_CapWiz_RepOffice,
''' which carry it with the same name and type.
''' </summary>
Public Class WC_CapWiz_Officials
	Inherits WC_DataStructureBase
	Dim mint_ID As Integer = 0
	''' <summary>
	''' A string key, so matching is by text: "7" and "007" are different ids.
	''' </summary>
	Dim mstr_officialId As String = ""
	Dim mstr_title As String = ""
	Dim mstr_first_name As String = ""
	Dim mstr_last_name As String = ""
	Dim mstr_party As String = ""
	Dim mstr_office As String = ""
	Dim mstr_district As String = ""
	''' <summary>
	''' url and photoUrl are stored as given; no setter checks their format or that the address is
	''' absolute.
	''' </summary>
	Dim mstr_url As String = ""
	''' <summary>
	''' Stored alongside title, name and office rather than built from them, so changing those
	''' fields leaves full_description unchanged.
	''' </summary>
	Dim mstr_full_description As String = ""
	Dim mstr_seat_id As String = ""
	Dim mstr_RepType As String = ""
	''' <summary>
	''' rank and term are strings, so sorting them orders by text, not number: "10" sorts before
	''' "9".
	''' </summary>
	Dim mstr_rank As String = ""
	Dim mstr_term As String = ""
	Dim mstr_ChamberLabel As String = ""
	Dim mstr_photoUrl = ""

	<WC_DataStructure(True)>
	Public Property ID() As Integer
		Get
			Return mint_ID
		End Get
		Set(value As Integer)
			mint_ID = value
			' Each notification string repeats the property name exactly, including mixed case as
			' in RepType and ChamberLabel; a renamed property needs its string changed too.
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
	Public Property title() As String
		Get
			Return mstr_title
		End Get
		Set(value As String)
			mstr_title = value
			OnPropertyChanged("title")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property first_name() As String
		Get
			Return mstr_first_name
		End Get
		Set(value As String)
			mstr_first_name = value
			OnPropertyChanged("first_name")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property last_name() As String
		Get
			Return mstr_last_name
		End Get
		Set(value As String)
			mstr_last_name = value
			OnPropertyChanged("last_name")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property party() As String
		Get
			Return mstr_party
		End Get
		Set(value As String)
			mstr_party = value
			OnPropertyChanged("party")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property office() As String
		Get
			Return mstr_office
		End Get
		Set(value As String)
			mstr_office = value
			OnPropertyChanged("office")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property district() As String
		Get
			Return mstr_district
		End Get
		Set(value As String)
			mstr_district = value
			OnPropertyChanged("district")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property url() As String
		Get
			Return mstr_url
		End Get
		Set(value As String)
			mstr_url = value
			OnPropertyChanged("url")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property full_description() As String
		Get
			Return mstr_full_description
		End Get
		Set(value As String)
			mstr_full_description = value
			OnPropertyChanged("full_description")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property seat_id() As String
		Get
			Return mstr_seat_id
		End Get
		Set(value As String)
			mstr_seat_id = value
			OnPropertyChanged("seat_id")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property RepType() As String
		Get
			Return mstr_RepType
		End Get
		Set(value As String)
			mstr_RepType = value
			OnPropertyChanged("RepType")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property rank() As String
		Get
			Return mstr_rank
		End Get
		Set(value As String)
			mstr_rank = value
			OnPropertyChanged("rank")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property term() As String
		Get
			Return mstr_term
		End Get
		Set(value As String)
			mstr_term = value
			OnPropertyChanged("term")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property ChamberLabel() As String
		Get
			Return mstr_ChamberLabel
		End Get
		Set(value As String)
			mstr_ChamberLabel = value
			OnPropertyChanged("ChamberLabel")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property photoUrl() As String
		Get
			Return mstr_photoUrl
		End Get
		Set(value As String)
			mstr_photoUrl = value
			OnPropertyChanged("photoUrl")
		End Set
	End Property
End Class
