' Defines plain data shapes for profile listings: icon-and-link records, related individuals and
' organizations, custom name/value fields, a flat listing record and a time zone record. All
' classes except WC_VertAptAssoc_Listing inherit WC_DataStructureBase. The auto-property classes
' only hold values and raise no change notification. WC_TimeZone instead routes every assignment
' through a private field and OnPropertyChanged. WC_VertAptAssoc_Listing reuses
' WC_RelatedOrganization_Optimized for its owner and management company lists.
Option Strict On
Option Explicit On
Option Infer Off

Imports System.Collections.Generic
Imports System.ComponentModel

 
#Region "Optimized Profile State, Country, and AffType Classes"
''' <summary>
''' Icon, icon text and URL start as empty strings, so a new instance never holds Nothing in them;
''' WC_Country_Optimized has the same shape.
''' </summary>
Public Class WC_State_Optimized
  Inherits WC_DataStructureBase

  Public Property Icon As String = ""
  Public Property IconText As String = ""
  Public Property URL As String = ""

  End Class

Public Class WC_Country_Optimized
  Inherits WC_DataStructureBase

  Public Property Icon As String = ""
  Public Property IconText As String = ""
  Public Property URL As String = ""

  End Class

Public Class WC_AffType_Optimized
  Inherits WC_DataStructureBase

  Public Property AffCodeType As String = ""
  ''' <summary>
  ''' Starts as an empty list, so callers can add WC_Affiliation_Optimized items without first
  ''' assigning a list.
  ''' </summary>
  Public Property AffCodes As List(Of WC_Affiliation_Optimized) = New List(Of WC_Affiliation_Optimized)

  End Class
#End Region

#Region "Optimized Social Media Classes"
Public Class WC_SocialMedia_Optimized
	Inherits WC_DataStructureBase

	Public Property ProfileID As Integer = 0
	Public Property Icon As String = ""
	Public Property IconText As String = ""
	Public Property URL As String = ""

	End Class
#End Region

#Region "Optimized Listing Logo Class"
Public Class WC_ListingLogo_Optimized
  Inherits WC_DataStructureBase

  Public Property ProfileID As Integer = 0
  Public Property Logo As String = ""

  End Class
#End Region

#Region "Optimized Related Individual Class"
Public Class WC_RelatedIndividual_Optimized
	Inherits WC_DataStructureBase

	Public Property ProfileID As Integer = 0
	Public Property DisplayName As String = ""
	Public Property DisplayURLName As String = ""
	Public Property ListingDetailLink As String = ""
	Public Property RelProfileID As Integer = 0

	End Class
#End Region

#Region "Optimized Related Organization Class"
Public Class WC_RelatedOrganization_Optimized
	Inherits WC_DataStructureBase

	Public Property ProfileID As Integer = 0
	Public Property DisplayName As String = ""
	Public Property DisplayURLName As String = ""
	Public Property ListingDetailLink As String = ""
	Public Property RelProfileID As Integer = 0
	''' <summary>
	''' This is the only member not also found on WC_RelatedIndividual_Optimized, and it stays at
	''' VerticalProfileType.None until set.
	''' </summary>
	Public Property ProfileTypeId As WC_ProfileType.VerticalProfileType = WC_ProfileType.VerticalProfileType.None

	End Class
#End Region

#Region "Optimized Custom Fields Class"
''' <summary>
''' Holds a single name/value pair, so a profile with several custom fields needs one instance per
''' field.
''' </summary>
Public Class WC_CustomFields_Optimized
	Inherits WC_DataStructureBase

	Public Property ProfileID As Integer = 0
	Public Property CustomFieldName As String = ""
	Public Property CustomFieldValue As String = ""

	End Class
#End Region

#Region "VertAptAssoc Optimized Listing Structure"
''' <summary>
''' Flat record that groups individual, management company, owner and property values in one object
''' by name prefix; it raises no change notification.
''' </summary>
Public Class WC_VertAptAssoc_Listing

  Public Property Individual_ID As Integer = 0
  Public Property Individual_Nickname As String = ""
  ''' <summary>
  ''' Starts at a fixed early date rather than Date's default value.
  ''' </summary>
  Public Property Individual_DateEnteredIndustry As Date = #1/1/1900#

  ''' <summary>
  ''' This and the other three List properties have no initializer, so they stay Nothing until
  ''' assigned and readers must check before iterating.
  ''' </summary>
  Public Property Individual_Designations As List(Of WC_VertAptAssoc_ProfileDesignation)
  Public Property Individual_Associations As List(Of WC_VertAptAssoc_OtherAssociation)

  Public Property ManagementCompany_TotalUnits As Integer = 0
  Public Property ManagementCompany_VELVETIXId As String = ""

  Public Property Owner_TotalUnits As Integer = 0
  Public Property Owner_VELVETIXId As String = ""

  Public Property Property_ID As Integer = 0
  Public Property Property_HousingType As String = ""
  Public Property Property_PropertyType As String = ""
  Public Property Property_YearBuilt As Integer = 0
  Public Property Property_NumberOfUnits As Integer = 0
  Public Property Property_NumberOfBuildings As Integer = 0
  Public Property Property_DistrictNationalCongressional As String = ""
  Public Property Property_DistrictStateHouse As String = ""
  Public Property Property_DistrictStateSenate As String = ""
  ''' <summary>
  ''' Each housing category is a separate flag, so a property can carry several at once; anything
  ''' else goes into Property_HousingCategoryOther as text.
  ''' </summary>
  Public Property Property_HousingCategoryAffordable As Boolean = False
  Public Property Property_HousingCategoryCorporate As Boolean = False
  Public Property Property_HousingCategoryStudent As Boolean = False
  Public Property Property_HousingCategoryConventional As Boolean = False
  Public Property Property_HousingCategoryMixedUse As Boolean = False
  Public Property Property_HousingCategoryMilitary As Boolean = False
  Public Property Property_HousingCategoryTaxCredit As Boolean = False
  Public Property Property_HousingCategorySenior As Boolean = False
  Public Property Property_HousingCategoryOther As String = ""

  Public Property Property_Owners As List(Of WC_RelatedOrganization_Optimized)
  Public Property Property_ManagementCompanies As List(Of WC_RelatedOrganization_Optimized)

  End Class
#End Region

#Region "General Listing Classes"
''' <summary>
''' Each setter stores into its backing field and then calls OnPropertyChanged, on every assignment,
''' even one that repeats the current value.
''' </summary>
Public Class WC_TimeZone
	Inherits WC_DataStructureBase
	
	Dim mint_UniqueID As Integer = 0
	Dim mstr_ShortName As String = ""
	Dim mstr_Name As String = ""
	''' <summary>
	''' Typed as Double, so offsets that are not whole numbers can be held.
	''' </summary>
	Dim mdbl_UTCOffSet As Double = 0
	Dim mstr_DaylightSavingsName As String = ""
	''' <summary>
	''' Starts True, so a new instance reports daylight savings until this is set to False.
	''' </summary>
	Dim mbol_UsesDaylightSavings As Boolean = True
	Dim mstr_AbbreviatedDaylightSavingsName As String = ""
	Dim mstr_AbbreviatedName As String = ""
	
	Public Property UniqueID as Integer
		Get
			Return mint_UniqueID
		End Get
		Set(value as Integer)
			mint_UniqueID = value
			OnPropertyChanged("UniqueID")
		End Set
	End Property
	
	Public Property ShortName as String
		Get
			Return mstr_ShortName
		End Get
		Set(value as String)
			mstr_ShortName = value
			OnPropertyChanged("ShortName")
		End Set
	End Property
	
	Public Property Name as String
		Get
			Return mstr_Name
		End Get
		Set(value as String)
			mstr_Name = value
			OnPropertyChanged("Name")
		End Set
	End Property
	
	Public Property UTCOffSet as Double
		Get
			Return mdbl_UTCOffSet
		End Get
		Set(value as Double)
			mdbl_UTCOffSet = value
			OnPropertyChanged("UTCOffSet")
		End Set
	End Property
	
	Public Property DaylightSavingsName as String
		Get
			Return mstr_DaylightSavingsName
		End Get
		Set(value as String)
			mstr_DaylightSavingsName = value
			OnPropertyChanged("DaylightSavingsName")
		End Set
	End Property
	
	Public Property UsesDaylightSavings as Boolean
		Get
			Return mbol_UsesDaylightSavings
		End Get
		Set(value as Boolean)
			mbol_UsesDaylightSavings = value
			OnPropertyChanged("UsesDaylightSavings")
		End Set
	End Property
	
	Public Property AbbreviatedDaylightSavingsName as String
		Get
			Return mstr_AbbreviatedDaylightSavingsName
		End Get
		Set(value as String)
			mstr_AbbreviatedDaylightSavingsName = value
			OnPropertyChanged("AbbreviatedDaylightSavingsName")
		End Set
	End Property
	
	Public Property AbbreviatedName as String
		Get
			Return mstr_AbbreviatedName
		End Get
		Set(value as String)
			mstr_AbbreviatedName = value
			OnPropertyChanged("AbbreviatedName")
		End Set
	End Property

End Class
#End Region
