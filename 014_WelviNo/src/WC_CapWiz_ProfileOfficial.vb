''' <summary>
''' Pairs an integer ProfileID with a string officialId under its own ID; each setter stores the
''' value and raises OnPropertyChanged under the property's name, which for ProfileID uses the
''' property's capitalization rather than the field's.
''' </summary>
Public Class WC_CapWiz_ProfileOfficial
	Inherits WC_DataStructureBase
	Dim mint_ID As Integer = 0
	Dim mstr_officialId As String = ""
	Dim mint_profileID As Integer = 0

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
	Public Property ProfileID() As Integer
		Get
			Return mint_profileID
		End Get
		Set(value As Integer)
			mint_profileID = value
			OnPropertyChanged("ProfileID")
		End Set
	End Property
End Class
