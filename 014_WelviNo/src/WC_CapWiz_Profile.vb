''' <summary>
''' Records one profile's subscription status and its districts: one federal district, two federal
''' upper slots, one state upper and three state lower slots, plus a last update date. Every
''' property carries WC_DataStructure(True) and its setter stores the value and then raises
''' OnPropertyChanged with the property name. All district values are strings with no parsing, so
''' they keep whatever format the caller assigns.
''' </summary>
Public Class WC_CapWiz_Profile
	Inherits WC_DataStructureBase
	Dim mint_ID As Integer = 0
	''' <summary>
	''' ProfileID, ID and capwiz_id are independent integers that all default to 0; nothing here
	''' checks that they are set or distinct.
	''' </summary>
	Dim mint_ProfileID As Integer = 0
	Dim mint_capwiz_id As Integer = 0
	''' <summary>
	''' A free string; no setter restricts it to a set of status values.
	''' </summary>
	Dim mstr_subscription_status As String = ""
	Dim mstr_federal_district As String = ""
	Dim mstr_state_district_upper As String = ""
	Dim mstr_state_district_lower As String = ""
	''' <summary>
	''' Three fixed slots rather than a list: a profile holds at most three lower state districts
	''' here, and an unused slot keeps its empty-string default.
	''' </summary>
	Dim mstr_state_district_lower2 As String = ""
	Dim mstr_state_district_lower3 As String = ""
	''' <summary>
	''' Starts at a fixed date literal, not the Date default, so an unchanged value shows
	''' last_update was never assigned.
	''' </summary>
	Dim mdte_last_update As Date = #1/1/1900#
	Dim mstr_federal_district_upper As String = ""
	''' <summary>
	''' Two fixed slots for federal upper districts, following the same numbered pattern as the
	''' state lower slots.
	''' </summary>
	Dim mstr_federal_district_upper2 As String = ""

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
	Public Property ProfileID() As Integer
		Get
			Return mint_ProfileID
		End Get
		Set(value As Integer)
			mint_ProfileID = value
			OnPropertyChanged("ProfileID")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property capwiz_id() As Integer
		Get
			Return mint_capwiz_id
		End Get
		Set(value As Integer)
			mint_capwiz_id = value
			OnPropertyChanged("capwiz_id")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property subscription_status() As String
		Get
			Return mstr_subscription_status
		End Get
		Set(value As String)
			mstr_subscription_status = value
			OnPropertyChanged("subscription_status")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property federal_district() As String
		Get
			Return mstr_federal_district
		End Get
		Set(value As String)
			mstr_federal_district = value
			OnPropertyChanged("federal_district")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property state_district_upper() As String
		Get
			Return mstr_state_district_upper
		End Get
		Set(value As String)
			mstr_state_district_upper = value
			OnPropertyChanged("state_district_upper")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property state_district_lower() As String
		Get
			Return mstr_state_district_lower
		End Get
		Set(value As String)
			mstr_state_district_lower = value
			OnPropertyChanged("state_district_lower")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property state_district_lower2() As String
		Get
			Return mstr_state_district_lower2
		End Get
		Set(value As String)
			mstr_state_district_lower2 = value
			OnPropertyChanged("state_district_lower2")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property state_district_lower3() As String
		Get
			Return mstr_state_district_lower3
		End Get
		Set(value As String)
			mstr_state_district_lower3 = value
			OnPropertyChanged("state_district_lower3")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property last_update() As Date
		Get
			Return mdte_last_update
		End Get
		Set(value As Date)
			mdte_last_update = value
			OnPropertyChanged("last_update")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property federal_district_upper() As String
		Get
			Return mstr_federal_district_upper
		End Get
		Set(value As String)
			mstr_federal_district_upper = value
			OnPropertyChanged("federal_district_upper")
		End Set
	End Property
	<WC_DataStructure(True)>
	Public Property federal_district_upper2() As String
		Get
			Return mstr_federal_district_upper2
		End Get
		Set(value As String)
			mstr_federal_district_upper2 = value
			OnPropertyChanged("federal_district_upper2")
		End Set
	End Property
End Class
