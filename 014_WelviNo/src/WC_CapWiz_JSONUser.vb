''' <summary>
''' Holds one user: name parts, honorific, external id, email, update date and numeric id, plus
''' nested lists of phones, addresses, emails, officials and subscriptions and single honorific and
''' district objects. Every setter stores its value and raises OnPropertyChanged except the one for
''' count, which raises nothing. Phones and addresses are created on first read, while the other
''' lists and objects are created with the instance, so the two groups behave differently once
''' Nothing is assigned to them.
''' </summary>
Public Class WC_CapWiz_JSONUser
	Inherits WC_DataStructureBase
	Dim mstr_firstName As String = ""
	Dim mstr_middleName As String = ""
	Dim mstr_lastName As String = ""
	Dim mint_honorificId As Integer = 0
	Dim mstr_externalId As String = ""
	Dim mstr_emailAddress As String = ""
	''' <summary>
	''' count and id start at -1 while honorificId starts at 0, so a -1 read back here means no
	''' other value has been assigned.
	''' </summary>
	Dim mint_count As Integer = -1
	Dim mint_id As Integer = -1
	''' <summary>
	''' Backs the dtUpdated property, whose notification name is dtUpdated, not lastUpdated; starts
	''' at a fixed date literal instead of the Date default.
	''' </summary>
	Dim mdte_lastUpdated As Date = #1/1/1900#
	''' <summary>
	''' No initializer: this list and mobj_addresses are built lazily by their getters.
	''' </summary>
	Dim mobj_phones As List(Of WC_CapWiz_JSONPhone)
	Dim mobj_addresses As List(Of WC_CapWiz_JSONAddress)
	Dim mobj_honorific As New WC_CapWiz_JSONHonorific
	Dim mobj_districtInfo As New WC_CapWiz_JSONDistrictInfo
	Dim mobj_emails As New List(Of WC_CapWiz_JSONEmail)
	Dim mobj_officials As New List(Of WC_CapWiz_JSONOfficial)
	Dim mobj_subscriptions As New List(Of WC_CapWiz_JSONSubscription)
	Public Property firstName() As String
		Get
			Return mstr_firstName
		End Get
		Set(value As String)
			mstr_firstName = value
			OnPropertyChanged("firstName")
		End Set
	End Property
	Public Property middleName() As String
		Get
			Return mstr_middleName
		End Get
		Set(value As String)
			mstr_middleName = value
			OnPropertyChanged("middleName")
		End Set
	End Property
	Public Property lastName() As String
		Get
			Return mstr_lastName
		End Get
		Set(value As String)
			mstr_lastName = value
			OnPropertyChanged("lastName")
		End Set
	End Property
	Public Property honorificId() As Integer
		Get
			Return mint_honorificId
		End Get
		Set(value As Integer)
			mint_honorificId = value
			OnPropertyChanged("honorificId")
		End Set
	End Property
	Public Property externalId() As String
		Get
			Return mstr_externalId
		End Get
		Set(value As String)
			mstr_externalId = value
			OnPropertyChanged("externalId")
		End Set
	End Property
	Public Property emailAddress() As String
		Get
			Return mstr_emailAddress
		End Get
		Set(value As String)
			mstr_emailAddress = value
			OnPropertyChanged("emailAddress")
		End Set
	End Property
	Public Property count() As Integer
		Get
			Return mint_count
		End Get
		Set(value As Integer)
			' No OnPropertyChanged call here, so listeners are not told when count changes.
			mint_count = value
		End Set
	End Property
	Public Property id() As Integer
		Get
			Return mint_id
		End Get
		Set(value As Integer)
			mint_id = value
			OnPropertyChanged("id")
		End Set
	End Property
	Public Property dtUpdated() As Date
		Get
			Return mdte_lastUpdated
		End Get
		Set(value As Date)
			mdte_lastUpdated = value
			OnPropertyChanged("dtUpdated")
		End Set
	End Property
	Public Property phones() As List(Of WC_CapWiz_JSONPhone)
		Get
			' Creating the list on first read means phones never returns Nothing, even after
			' Nothing is assigned; that creation raises no change notification.
			If mobj_phones Is Nothing Then
				mobj_phones = New List(Of WC_CapWiz_JSONPhone)
			End If
			Return mobj_phones
		End Get
		Set(value As List(Of WC_CapWiz_JSONPhone))
			mobj_phones = value
			OnPropertyChanged("phones")
		End Set
	End Property
	Public Property addresses() As List(Of WC_CapWiz_JSONAddress)
		Get
			If mobj_addresses Is Nothing Then
				mobj_addresses = New List(Of WC_CapWiz_JSONAddress)
			End If
			Return mobj_addresses
		End Get
		Set(value As List(Of WC_CapWiz_JSONAddress))
			mobj_addresses = value
			OnPropertyChanged("addresses")
		End Set
	End Property
	Public Property honorific() As WC_CapWiz_JSONHonorific
		Get
			Return mobj_honorific
		End Get
		Set(value As WC_CapWiz_JSONHonorific)
			mobj_honorific = value
			OnPropertyChanged("honorific")
		End Set
	End Property
	Public Property emails() As List(Of WC_CapWiz_JSONEmail)
		Get
			' Unlike phones, this getter has no lazy fallback: after emails is set to Nothing it
			' returns Nothing, and the same holds for officials, subscriptions, honorific and
			' districtInfo.
			Return mobj_emails
		End Get
		Set(value As List(Of WC_CapWiz_JSONEmail))
			mobj_emails = value
			OnPropertyChanged("emails")
		End Set
	End Property
	Public Property officials() As List(Of WC_CapWiz_JSONOfficial)
		Get
			Return mobj_officials
		End Get
		Set(value As List(Of WC_CapWiz_JSONOfficial))
			mobj_officials = value
			OnPropertyChanged("officials")
		End Set
	End Property
	Public Property districtInfo() As WC_CapWiz_JSONDistrictInfo
		Get
			Return mobj_districtInfo
		End Get
		Set(value As WC_CapWiz_JSONDistrictInfo)
			mobj_districtInfo = value
			OnPropertyChanged("districtInfo")
		End Set
	End Property
	Public Property subscriptions() As List(Of WC_CapWiz_JSONSubscription)
		Get
			Return mobj_subscriptions
		End Get
		Set(value As List(Of WC_CapWiz_JSONSubscription))
			mobj_subscriptions = value
			OnPropertyChanged("subscriptions")
		End Set
	End Property
End Class
