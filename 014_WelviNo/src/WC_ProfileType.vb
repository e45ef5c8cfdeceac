''' <summary>
''' Defines data holders for profile types, lookup rows and per-vertical profile details. Each class
''' derives from WC_DataStructureBase and exposes values through properties backed by private fields
''' with fixed defaults. Every setter first stores the value without any check, then calls the
''' base's OnPropertyChanged with the property name, so a notification follows each assignment even
''' when the value is unchanged. The classes hold no object references to one another; they relate
''' only through Integer Id fields such as ProfileId or HousingTypeId. Every property except
''' WC_MemberType.SelectedIconColor carries the WC_DataStructure(True) attribute, and that property
''' also makes no change call.
''' </summary>
Public Class WC_ProfileType
	Inherits WC_DataStructureBase

	''' <summary>
	''' Starts at 0 and keeps that value until a caller assigns one; nothing in the class generates,
	''' looks up or validates it.
	''' </summary>
	Private mint_Id As Integer = 0
	''' <summary>
	''' String fields start as empty strings, not Nothing, so a fresh instance reads as "". Nothing
	''' comes back only if a caller passes Nothing through the setter, which accepts it unchecked.
	''' </summary>
	Private mstr_Name As String = ""
	Private mstr_Description As String = ""
	Private mbol_IsLocked As Boolean = False
	''' <summary>
	''' Held as a plain Integer, not as VerticalProfileType, so any value is accepted, including
	''' ones outside the enum's 0 to 7 range. Use CType when the named value is needed; for example,
	''' 4 converts to VerticalProfileType.Properties.
	''' </summary>
	Private mint_AssociationVerticalTypeId As Integer = 0

	<WC_DataStructure(True)> Public Property Id As Integer
		Get
			Return mint_Id
		End Get
		Set(value As Integer)
			' The field is written before OnPropertyChanged runs, so a handler that reads Id
			' already sees the new value. There is no equality check, so assigning 5 twice in a
			' row raises two notifications.
			mint_Id = value
			' The compiler does not tie this string literal to the property. Renaming Id means
			' editing this text as well, or anything that matches changes by name will stop seeing
			' them.
			OnPropertyChanged("Id")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property Name As String
		Get
			Return mstr_Name
		End Get
		Set(value As String)
			mstr_Name = value
			OnPropertyChanged("Name")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property Description As String
		Get
			Return mstr_Description
		End Get
		Set(value As String)
			mstr_Description = value
			OnPropertyChanged("Description")
		End Set
	End Property

	''' <summary>
	''' IsLocked is only a stored flag: no setter in this class reads it, so Name, Description and
	''' the other properties stay writable while it is True.
	''' </summary>
	<WC_DataStructure(True)> Public Property IsLocked As Boolean
		Get
			Return mbol_IsLocked
		End Get
		Set(value As Boolean)
			mbol_IsLocked = value
			OnPropertyChanged("IsLocked")
		End Set
	End Property

	''' <summary>
	''' Like every setter here, this one keeps no previous value, so a listener learns that the
	''' property changed but not what it held before.
	''' </summary>
	<WC_DataStructure(True)> Public Property AssociationVerticalTypeId As Integer
		Get
			Return mint_AssociationVerticalTypeId
		End Get
		Set(value As Integer)
			mint_AssociationVerticalTypeId = value
			OnPropertyChanged("AssociationVerticalTypeId")
		End Set
	End Property

	''' <summary>
	''' Each member has an explicit number, so reordering the members leaves every value unchanged.
	''' None = 0 matches the default of an unassigned Integer such as AssociationVerticalTypeId, so
	''' a new WC_ProfileType converts to None.
	''' </summary>
	Public Enum VerticalProfileType As Integer
		None = 0
		Suppliers = 1
		Owners = 2
		ManagementCompanies = 3
		Properties = 4
		Affiliates = 5
		GeneralOrganization = 6
		IndividualRecords = 7
	End Enum
End Class

''' <summary>
''' Id/Name/Description lookup row with the same shape as the housing type, location class, owner
''' status and property class classes below. Each class repeats its own fields, so a change to this
''' pattern must be made in every class separately.
''' </summary>
Public Class WC_VertAptAssoc_HousingCategoryType
	Inherits WC_DataStructureBase

	Private mint_Id As Integer = 0
	Private mstr_Name As String = ""
	Private mstr_Description As String = ""

	<WC_DataStructure(True)> Public Property Id As Integer
		Get
			Return mint_Id
		End Get
		Set(value As Integer)
			' Writes the new value before raising the notification and raises it on every call,
			' the same order used by every other setter in these classes.
			mint_Id = value
			OnPropertyChanged("Id")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property Name As String
		Get
			Return mstr_Name
		End Get
		Set(value As String)
			mstr_Name = value
			OnPropertyChanged("Name")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property Description As String
		Get
			Return mstr_Description
		End Get
		Set(value As String)
			mstr_Description = value
			OnPropertyChanged("Description")
		End Set
	End Property
End Class

''' <summary>
''' Same three-field lookup shape as the class above, with identical defaults of 0 and empty
''' strings.
''' </summary>
Public Class WC_VertAptAssoc_HousingType
	Inherits WC_DataStructureBase

	Private mint_Id As Integer = 0
	Private mstr_Name As String = ""
	Private mstr_Description As String = ""

	<WC_DataStructure(True)> Public Property Id As Integer
		Get
			Return mint_Id
		End Get
		Set(value As Integer)
			mint_Id = value
			OnPropertyChanged("Id")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property Name As String
		Get
			Return mstr_Name
		End Get
		Set(value As String)
			mstr_Name = value
			OnPropertyChanged("Name")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property Description As String
		Get
			Return mstr_Description
		End Get
		Set(value As String)
			mstr_Description = value
			OnPropertyChanged("Description")
		End Set
	End Property
End Class

''' <summary>
''' Same three-field lookup shape; nothing here prevents two rows from sharing an Id or a Name.
''' </summary>
Public Class WC_VertAptAssoc_LocationClassType
	Inherits WC_DataStructureBase

	Private mint_Id As Integer = 0
	Private mstr_Name As String = ""
	Private mstr_Description As String = ""

	<WC_DataStructure(True)> Public Property Id As Integer
		Get
			Return mint_Id
		End Get
		Set(value As Integer)
			mint_Id = value
			OnPropertyChanged("Id")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property Name As String
		Get
			Return mstr_Name
		End Get
		Set(value As String)
			mstr_Name = value
			OnPropertyChanged("Name")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property Description As String
		Get
			Return mstr_Description
		End Get
		Set(value As String)
			mstr_Description = value
			OnPropertyChanged("Description")
		End Set
	End Property
End Class

''' <summary>
''' Same three-field lookup shape; its Id is a plain Integer with no link enforced to any other
''' class.
''' </summary>
Public Class WC_VertAptAssoc_OwnerStatusType
	Inherits WC_DataStructureBase

	Private mint_Id As Integer = 0
	Private mstr_Name As String = ""
	Private mstr_Description As String = ""

	<WC_DataStructure(True)> Public Property Id As Integer
		Get
			Return mint_Id
		End Get
		Set(value As Integer)
			mint_Id = value
			OnPropertyChanged("Id")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property Name As String
		Get
			Return mstr_Name
		End Get
		Set(value As String)
			mstr_Name = value
			OnPropertyChanged("Name")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property Description As String
		Get
			Return mstr_Description
		End Get
		Set(value As String)
			mstr_Description = value
			OnPropertyChanged("Description")
		End Set
	End Property
End Class

''' <summary>
''' This class's setters send the names "ID" and "ProfileID" in upper case, while the sibling
''' classes use Id and ProfileId. A handler that compares names must match each class's own casing.
''' </summary>
Public Class WC_VertAptAssoc_ProfileType_Individual
	Inherits WC_DataStructureBase

	Private mint_ID As Integer = 0
	Private mint_ProfileID As Integer = 0
	Private mstr_NickName As String = ""
	''' <summary>
	''' Date.Today is read once per instance at construction, so a new object carries that day's
	''' date at midnight. An unset value therefore cannot be told apart from one genuinely entered
	''' for today.
	''' </summary>
	Private mdte_DateEnteredIndustry As Date = Date.Today

	<WC_DataStructure(True)> Public Property ID As Integer
		Get
			Return mint_ID
		End Get
		Set(value As Integer)
			mint_ID = value
			OnPropertyChanged("ID")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property ProfileID As Integer
		Get
			Return mint_ProfileID
		End Get
		Set(value As Integer)
			mint_ProfileID = value
			OnPropertyChanged("ProfileID")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property NickName As String
		Get
			Return mstr_NickName
		End Get
		Set(value As String)
			mstr_NickName = value
			OnPropertyChanged("NickName")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property DateEnteredIndustry As Date
		Get
			Return mdte_DateEnteredIndustry
		End Get
		Set(value As Date)
			mdte_DateEnteredIndustry = value
			OnPropertyChanged("DateEnteredIndustry")
		End Set
	End Property
End Class

''' <summary>
''' Has the same fields as WC_VertAptAssoc_ProfileType_Owner except OwnerStatusTypeId. The two share
''' no base beyond WC_DataStructureBase, so a change to a common field must be made in both.
''' </summary>
Public Class WC_VertAptAssoc_ProfileType_ManagementCompany
	Inherits WC_DataStructureBase

	Private mint_Id As Integer = 0
	Private mint_ProfileId As Integer = 0
	Private mint_TotalUnitsInPortfolio As Integer = 0
	''' <summary>
	''' Stored beside TotalUnitsInPortfolio with no logic linking them. Setting the count does not
	''' set this flag, and setting the flag does not stop later writes to the count.
	''' </summary>
	Private mbol_TotalUnitsInPortfolioOverridden As Boolean = False
	''' <summary>
	''' Defaults to an empty string; no format, length or uniqueness is checked when it is set.
	''' </summary>
	Private mstr_VELVETIXId As String = ""

	<WC_DataStructure(True)> Public Property Id As Integer
		Get
			Return mint_Id
		End Get
		Set(value As Integer)
			mint_Id = value
			OnPropertyChanged("Id")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property ProfileId As Integer
		Get
			Return mint_ProfileId
		End Get
		Set(value As Integer)
			mint_ProfileId = value
			OnPropertyChanged("ProfileId")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property TotalUnitsInPortfolio As Integer
		Get
			Return mint_TotalUnitsInPortfolio
		End Get
		Set(value As Integer)
			mint_TotalUnitsInPortfolio = value
			OnPropertyChanged("TotalUnitsInPortfolio")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property TotalUnitsInPortfolioOverridden As Boolean
		Get
			Return mbol_TotalUnitsInPortfolioOverridden
		End Get
		Set(value As Boolean)
			mbol_TotalUnitsInPortfolioOverridden = value
			OnPropertyChanged("TotalUnitsInPortfolioOverridden")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property VELVETIXId As String
		Get
			Return mstr_VELVETIXId
		End Get
		Set(value As String)
			mstr_VELVETIXId = value
			OnPropertyChanged("VELVETIXId")
		End Set
	End Property
End Class

Public Class WC_VertAptAssoc_ProfileType_Owner
	Inherits WC_DataStructureBase

	Private mint_Id As Integer = 0
	Private mint_ProfileId As Integer = 0
	''' <summary>
	''' A plain Integer that is 0 until assigned. Nothing here checks that a
	''' WC_VertAptAssoc_OwnerStatusType with this Id exists.
	''' </summary>
	Private mint_OwnerStatusTypeId As Integer = 0
	Private mint_TotalUnitsInPortfolio As Integer = 0
	Private mbol_TotalUnitsInPortfolioOverridden As Boolean = False
	Private mstr_VELVETIXId As String = ""

	<WC_DataStructure(True)> Public Property Id As Integer
		Get
			Return mint_Id
		End Get
		Set(value As Integer)
			mint_Id = value
			OnPropertyChanged("Id")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property ProfileId As Integer
		Get
			Return mint_ProfileId
		End Get
		Set(value As Integer)
			mint_ProfileId = value
			OnPropertyChanged("ProfileId")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property OwnerStatusTypeId As Integer
		Get
			Return mint_OwnerStatusTypeId
		End Get
		Set(value As Integer)
			mint_OwnerStatusTypeId = value
			OnPropertyChanged("OwnerStatusTypeId")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property TotalUnitsInPortfolio As Integer
		Get
			Return mint_TotalUnitsInPortfolio
		End Get
		Set(value As Integer)
			mint_TotalUnitsInPortfolio = value
			OnPropertyChanged("TotalUnitsInPortfolio")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property TotalUnitsInPortfolioOverridden As Boolean
		Get
			Return mbol_TotalUnitsInPortfolioOverridden
		End Get
		Set(value As Boolean)
			mbol_TotalUnitsInPortfolioOverridden = value
			OnPropertyChanged("TotalUnitsInPortfolioOverridden")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property VELVETIXId As String
		Get
			Return mstr_VELVETIXId
		End Get
		Set(value As String)
			mstr_VELVETIXId = value
			OnPropertyChanged("VELVETIXId")
		End Set
	End Property
End Class

''' <summary>
''' Widest record in the file: lookup Ids, counts, district texts, lease details and
''' housing-category flags. All of these are independent fields, and no setter validates one value
''' against another or derives one from another.
''' </summary>
Public Class WC_VertAptAssoc_ProfileType_Property
	Inherits WC_DataStructureBase

	Private mint_Id As Integer = 0
	Private mint_ProfileId As Integer = 0
	''' <summary>
	''' These five lookup Ids each default to 0 and are unchecked Integers. Assigning an Id with no
	''' matching lookup row succeeds without error.
	''' </summary>
	Private mint_PropertyTypeId As Integer = 0
	Private mint_PropertyClassTypeId As Integer = 0
	Private mint_HousingTypeId As Integer = 0
	Private mint_HousingCategoryTypeId As Integer = 0
	Private mint_LocationClassTypeId As Integer = 0
	''' <summary>
	''' YearBuilt, Size, NumberOfUnits and NumberOfBuildings all start at 0, so an unfilled record
	''' reads as year 0 with zero units. No range check applies, so negative values are stored as
	''' given.
	''' </summary>
	Private mint_YearBuilt As Integer = 0
	Private mint_Size As Integer = 0
	Private mint_NumberOfUnits As Integer = 0
	Private mint_NumberOfBuildings As Integer = 0
	''' <summary>
	''' The three district values are free-text strings, so any numbering or format is kept exactly
	''' as supplied.
	''' </summary>
	Private mstr_DistrictNationalCongressional As String = ""
	Private mstr_DistrictStateHouse As String = ""
	Private mstr_DistrictStateSenate As String = ""
	Private mstr_Lease As String = ""
	''' <summary>
	''' Both lease dates take the construction day, so a new record has LeaseStartDate equal to
	''' LeaseEndDate. No setter checks that the end falls on or after the start.
	''' </summary>
	Private mdte_LeaseStartDate As Date = Date.Today
	Private mdte_LeaseEndDate As Date = Date.Today
	''' <summary>
	''' LeaseContact is an Integer, while LeaseContactName and LeaseContactPhone are free text.
	''' Updating one of the three does not update or clear the others.
	''' </summary>
	Private mint_LeaseContact As Integer = 0
	Private mstr_LeaseContactName As String = ""
	Private mstr_LeaseContactPhone As String = ""
	''' <summary>
	''' Nine independent flags, any number of which may be True at once. They are kept apart from
	''' HousingCategoryTypeId, which does not change when a flag does.
	''' </summary>
	Private mbol_HousingCategoryAffordable As Boolean = False
	Private mbol_HousingCategoryCorporate As Boolean = False
	Private mbol_HousingCategoryStudent As Boolean = False
	Private mbol_HousingCategoryConventional As Boolean = False
	Private mbol_HousingCategoryMixedUse As Boolean = False
	Private mbol_HousingCategoryMilitary As Boolean = False
	Private mbol_HousingCategoryTaxCredit As Boolean = False
	Private mbol_HousingCategorySenior As Boolean = False
	Private mbol_HousingCategoryOther As Boolean = False
	''' <summary>
	''' Text kept beside HousingCategoryOther. It can be non-empty while that flag is False, because
	''' neither setter reads the other.
	''' </summary>
	Private mstr_HousingCategoryOtherValue As String = ""

	<WC_DataStructure(True)> Public Property Id As Integer
		Get
			Return mint_Id
		End Get
		Set(value As Integer)
			mint_Id = value
			OnPropertyChanged("Id")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property ProfileId As Integer
		Get
			Return mint_ProfileId
		End Get
		Set(value As Integer)
			mint_ProfileId = value
			OnPropertyChanged("ProfileId")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property PropertyTypeId As Integer
		Get
			Return mint_PropertyTypeId
		End Get
		Set(value As Integer)
			mint_PropertyTypeId = value
			OnPropertyChanged("PropertyTypeId")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property PropertyClassTypeId As Integer
		Get
			Return mint_PropertyClassTypeId
		End Get
		Set(value As Integer)
			mint_PropertyClassTypeId = value
			OnPropertyChanged("PropertyClassTypeId")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property HousingTypeId As Integer
		Get
			Return mint_HousingTypeId
		End Get
		Set(value As Integer)
			mint_HousingTypeId = value
			OnPropertyChanged("HousingTypeId")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property HousingCategoryTypeId As Integer
		Get
			Return mint_HousingCategoryTypeId
		End Get
		Set(value As Integer)
			mint_HousingCategoryTypeId = value
			OnPropertyChanged("HousingCategoryTypeId")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property LocationClassTypeId As Integer
		Get
			Return mint_LocationClassTypeId
		End Get
		Set(value As Integer)
			mint_LocationClassTypeId = value
			OnPropertyChanged("LocationClassTypeId")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property YearBuilt As Integer
		Get
			Return mint_YearBuilt
		End Get
		Set(value As Integer)
			mint_YearBuilt = value
			OnPropertyChanged("YearBuilt")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property Size As Integer
		Get
			Return mint_Size
		End Get
		Set(value As Integer)
			mint_Size = value
			OnPropertyChanged("Size")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property NumberOfUnits As Integer
		Get
			Return mint_NumberOfUnits
		End Get
		Set(value As Integer)
			mint_NumberOfUnits = value
			OnPropertyChanged("NumberOfUnits")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property NumberOfBuildings As Integer
		Get
			Return mint_NumberOfBuildings
		End Get
		Set(value As Integer)
			mint_NumberOfBuildings = value
			OnPropertyChanged("NumberOfBuildings")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property DistrictNationalCongressional As String
		Get
			Return mstr_DistrictNationalCongressional
		End Get
		Set(value As String)
			mstr_DistrictNationalCongressional = value
			OnPropertyChanged("DistrictNationalCongressional")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property DistrictStateHouse As String
		Get
			Return mstr_DistrictStateHouse
		End Get
		Set(value As String)
			mstr_DistrictStateHouse = value
			OnPropertyChanged("DistrictStateHouse")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property DistrictStateSenate As String
		Get
			Return mstr_DistrictStateSenate
		End Get
		Set(value As String)
			mstr_DistrictStateSenate = value
			OnPropertyChanged("DistrictStateSenate")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property Lease As String
		Get
			Return mstr_Lease
		End Get
		Set(value As String)
			mstr_Lease = value
			OnPropertyChanged("Lease")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property LeaseStartDate As Date
		Get
			Return mdte_LeaseStartDate
		End Get
		Set(value As Date)
			mdte_LeaseStartDate = value
			OnPropertyChanged("LeaseStartDate")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property LeaseEndDate As Date
		Get
			Return mdte_LeaseEndDate
		End Get
		Set(value As Date)
			mdte_LeaseEndDate = value
			OnPropertyChanged("LeaseEndDate")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property LeaseContact As Integer
		Get
			Return mint_LeaseContact
		End Get
		Set(value As Integer)
			mint_LeaseContact = value
			OnPropertyChanged("LeaseContact")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property LeaseContactName As String
		Get
			Return mstr_LeaseContactName
		End Get
		Set(value As String)
			mstr_LeaseContactName = value
			OnPropertyChanged("LeaseContactName")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property LeaseContactPhone As String
		Get
			Return mstr_LeaseContactPhone
		End Get
		Set(value As String)
			mstr_LeaseContactPhone = value
			OnPropertyChanged("LeaseContactPhone")
		End Set
	End Property

	''' <summary>
	''' Each flag setter notifies only its own name; nothing is raised for HousingCategoryTypeId or
	''' for the other flags.
	''' </summary>
	<WC_DataStructure(True)> Public Property HousingCategoryAffordable As Boolean
		Get
			Return mbol_HousingCategoryAffordable
		End Get
		Set(value As Boolean)
			mbol_HousingCategoryAffordable = value
			OnPropertyChanged("HousingCategoryAffordable")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property HousingCategoryCorporate As Boolean
		Get
			Return mbol_HousingCategoryCorporate
		End Get
		Set(value As Boolean)
			mbol_HousingCategoryCorporate = value
			OnPropertyChanged("HousingCategoryCorporate")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property HousingCategoryStudent As Boolean
		Get
			Return mbol_HousingCategoryStudent
		End Get
		Set(value As Boolean)
			mbol_HousingCategoryStudent = value
			OnPropertyChanged("HousingCategoryStudent")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property HousingCategoryConventional As Boolean
		Get
			Return mbol_HousingCategoryConventional
		End Get
		Set(value As Boolean)
			mbol_HousingCategoryConventional = value
			OnPropertyChanged("HousingCategoryConventional")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property HousingCategoryMixedUse As Boolean
		Get
			Return mbol_HousingCategoryMixedUse
		End Get
		Set(value As Boolean)
			mbol_HousingCategoryMixedUse = value
			OnPropertyChanged("HousingCategoryMixedUse")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property HousingCategoryMilitary As Boolean
		Get
			Return mbol_HousingCategoryMilitary
		End Get
		Set(value As Boolean)
			mbol_HousingCategoryMilitary = value
			OnPropertyChanged("HousingCategoryMilitary")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property HousingCategoryTaxCredit As Boolean
		Get
			Return mbol_HousingCategoryTaxCredit
		End Get
		Set(value As Boolean)
			mbol_HousingCategoryTaxCredit = value
			OnPropertyChanged("HousingCategoryTaxCredit")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property HousingCategorySenior As Boolean
		Get
			Return mbol_HousingCategorySenior
		End Get
		Set(value As Boolean)
			mbol_HousingCategorySenior = value
			OnPropertyChanged("HousingCategorySenior")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property HousingCategoryOther As Boolean
		Get
			Return mbol_HousingCategoryOther
		End Get
		Set(value As Boolean)
			mbol_HousingCategoryOther = value
			OnPropertyChanged("HousingCategoryOther")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property HousingCategoryOtherValue As String
		Get
			Return mstr_HousingCategoryOtherValue
		End Get
		Set(value As String)
			mstr_HousingCategoryOtherValue = value
			OnPropertyChanged("HousingCategoryOtherValue")
		End Set
	End Property
End Class

Public Class WC_VertAptAssoc_PropertyClassType
	Inherits WC_DataStructureBase

	Private mint_Id As Integer = 0
	Private mstr_Name As String = ""
	Private mstr_Description As String = ""

	<WC_DataStructure(True)> Public Property Id As Integer
		Get
			Return mint_Id
		End Get
		Set(value As Integer)
			mint_Id = value
			OnPropertyChanged("Id")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property Name As String
		Get
			Return mstr_Name
		End Get
		Set(value As String)
			mstr_Name = value
			OnPropertyChanged("Name")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property Description As String
		Get
			Return mstr_Description
		End Get
		Set(value As String)
			mstr_Description = value
			OnPropertyChanged("Description")
		End Set
	End Property
End Class

''' <summary>
''' Member type record with four stored colour flags and a separate SelectedIconColor. That property
''' is neither derived from the flags nor written back to them.
''' </summary>
Public Class WC_MemberType
	Inherits WC_DataStructureBase

	''' <summary>
	''' Members take implicit values by position: Blue 0, Green 1, Purple 2, Red 3, Yellow 4, None
	''' 5. Inserting or reordering members shifts these numbers for any code that stores the value
	''' as an Integer.
	''' </summary>
	Public Enum IconColor
		Blue
		Green
		Purple
		Red
		Yellow
		' No colour flag set: the plain member icon (GetMemberIconColor, GetColorIconForLegacyWebclient in 021).
		None
	End Enum

	Private mint_ID As Integer = 0
	Private mstr_MemberType As String = ""
	Private mstr_MemberTypeDescr As String = ""
	''' <summary>
	''' Both dates default to the day the instance is built and are never updated automatically;
	''' DateChanged moves only when a caller sets it.
	''' </summary>
	Private mdte_DateCreated As Date = Date.Today
	Private mdte_DateChanged As Date = Date.Today
	''' <summary>
	''' There are stored flags for Blue, Green, Purple and Yellow but none for Red. The flags are
	''' independent, so more than one can be True at the same time.
	''' </summary>
	Private mbol_MemberIconBlue As Boolean = False
	Private mbol_MemberIconGreen As Boolean = False
	Private mbol_MemberIconPurple As Boolean = False
	Private mbol_MemberIconYellow As Boolean = False

	<WC_DataStructure(True)> Public Property ID As Integer
		Get
			Return mint_ID
		End Get
		Set(value As Integer)
			mint_ID = value
			OnPropertyChanged("ID")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property MemberType As String
		Get
			Return mstr_MemberType
		End Get
		Set(value As String)
			mstr_MemberType = value
			OnPropertyChanged("MemberType")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property MemberTypeDescr As String
		Get
			Return mstr_MemberTypeDescr
		End Get
		Set(value As String)
			mstr_MemberTypeDescr = value
			OnPropertyChanged("MemberTypeDescr")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property DateCreated As Date
		Get
			Return mdte_DateCreated
		End Get
		Set(value As Date)
			mdte_DateCreated = value
			OnPropertyChanged("DateCreated")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property DateChanged As Date
		Get
			Return mdte_DateChanged
		End Get
		Set(value As Date)
			mdte_DateChanged = value
			OnPropertyChanged("DateChanged")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property MemberIconBlue As Boolean
		Get
			Return mbol_MemberIconBlue
		End Get
		Set(value As Boolean)
			mbol_MemberIconBlue = value
			OnPropertyChanged("MemberIconBlue")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property MemberIconGreen As Boolean
		Get
			Return mbol_MemberIconGreen
		End Get
		Set(value As Boolean)
			mbol_MemberIconGreen = value
			OnPropertyChanged("MemberIconGreen")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property MemberIconPurple As Boolean
		Get
			Return mbol_MemberIconPurple
		End Get
		Set(value As Boolean)
			mbol_MemberIconPurple = value
			OnPropertyChanged("MemberIconPurple")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property MemberIconYellow As Boolean
		Get
			Return mbol_MemberIconYellow
		End Get
		Set(value As Boolean)
			mbol_MemberIconYellow = value
			OnPropertyChanged("MemberIconYellow")
		End Set
	End Property

	''' <summary>
	''' Defaults to Red (value 3), not to None, and reading it never consults the MemberIcon flags.
	''' </summary>
	Private _selectedIconColor As IconColor = IconColor.Red

	''' <summary>
	''' The only property in the file without the WC_DataStructure attribute, and its setter makes
	''' no OnPropertyChanged call. Assigning it therefore raises no change notification.
	''' </summary>
	Public Property SelectedIconColor As IconColor
		Get
			Return _selectedIconColor
		End Get
		Set(value As IconColor)
			_selectedIconColor = value
		End Set
	End Property

End Class

' only coded this far to get SqlGen working.
' this table not bee used in v8 ever, and will be deleted in the future.
Public Class WC_ProfileCustomFields
	Inherits WC_DataStructureBase

	''' <summary>
	''' Ids default to 0 and FieldValue to an empty string. FieldValue is a String whatever
	''' CustomFieldID refers to, so typed values are kept as text.
	''' </summary>
	Private mint_ID As Integer = 0
	Private mint_CustomFieldID As Integer = 0
	Private mint_ProfileID As Integer = 0
	Private mstr_FieldValue As String = ""

	<WC_DataStructure(True)> Public Property ID As Integer
		Get
			Return mint_ID
		End Get
		Set(value As Integer)
			mint_ID = value
			OnPropertyChanged("ID")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property CustomFieldID As Integer
		Get
			Return mint_CustomFieldID
		End Get
		Set(value As Integer)
			mint_CustomFieldID = value
			OnPropertyChanged("CustomFieldID")
		End Set
	End Property

	<WC_DataStructure(True)> Public Property ProfileID As Integer
		Get
			Return mint_ProfileID
		End Get
		Set(value As Integer)
			mint_ProfileID = value
			OnPropertyChanged("ProfileID")
		End Set
	End Property

	''' <summary>
	''' Like the other setters, accepts Nothing or any length of text and notifies with the literal
	''' "FieldValue".
	''' </summary>
	<WC_DataStructure(True)> Public Property FieldValue As String
		Get
			Return mstr_FieldValue
		End Get
		Set(value As String)
			mstr_FieldValue = value
			OnPropertyChanged("FieldValue")
		End Set
	End Property

End Class

''' <summary>
''' Uses the OnPropertyChanged overload that takes a System.ComponentModel.PropertyChangedEventArgs
''' rather than a bare name. Each setter builds a new args object on every assignment.
''' </summary>
Public Class WC_ProfileHT_Listing
	Inherits WC_DataStructureBase

	Private mint_ListingID As Integer = 0
	''' <summary>
	''' The only field in the file that starts True, so a new listing counts as primary until
	''' PrimaryListing is set False. Nothing here stops several listings from all being primary.
	''' </summary>
	Private mbol_PrimaryListing As Boolean = True
	''' <summary>
	''' CategoryID and SubCategoryID are independent Integers; setting CategoryID does not reset or
	''' check SubCategoryID.
	''' </summary>
	Private mint_CategoryID As Integer = 0
	Private mint_SubCategoryID As Integer = 0
	Private mstr_Descr As String = ""
	Private mstr_ShortDescr As String = ""

	<WC_DataStructure(True)> Public Property ListingID() As Integer
		Get
			Return mint_ListingID
		End Get
		Set(value As Integer)
			mint_ListingID = value
			' The args carry the literal "ListingID". As with the name strings elsewhere, the
			' compiler does not keep it in step with the property name.
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ListingID"))
		End Set
	End Property

	<WC_DataStructure(True)> Public Property PrimaryListing() As Boolean
		Get
			Return mbol_PrimaryListing
		End Get
		Set(value As Boolean)
			mbol_PrimaryListing = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PrimaryListing"))
		End Set
	End Property

	<WC_DataStructure(True)> Public Property CategoryID() As Integer
		Get
			Return mint_CategoryID
		End Get
		Set(value As Integer)
			mint_CategoryID = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CategoryID"))
		End Set
	End Property

	<WC_DataStructure(True)> Public Property SubCategoryID() As Integer
		Get
			Return mint_SubCategoryID
		End Get
		Set(value As Integer)
			mint_SubCategoryID = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SubCategoryID"))
		End Set
	End Property

	<WC_DataStructure(True)> Public Property Descr() As String
		Get
			Return mstr_Descr
		End Get
		Set(value As String)
			mstr_Descr = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Descr"))
		End Set
	End Property

	''' <summary>
	''' ShortDescr and Descr are stored separately; neither is truncated from nor derived from the
	''' other.
	''' </summary>
	<WC_DataStructure(True)> Public Property ShortDescr() As String
		Get
			Return mstr_ShortDescr
		End Get
		Set(value As String)
			mstr_ShortDescr = value
			OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ShortDescr"))
		End Set
	End Property
End Class
