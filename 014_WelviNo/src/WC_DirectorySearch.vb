''' <summary>
''' WC_DirectorySearch holds the criteria and options for a directory search as settable properties,
''' with defaults already filled in. It contains no search logic: a caller sets the filters, paging,
''' sort and page-type flags, then reads them back. FieldsToReturn fills its list with default
''' column names the first time it is read while the list is empty. SQL is a plain stored string
''' that this class never builds or checks.
''' </summary>
Public Class WC_DirectorySearch
#Region "Instance Properties"
    ''' <summary>
    ''' Text criteria default to "" rather than Nothing, so callers can test their length or join
    ''' them without a null check.
    ''' </summary>
    Public Property KeywordsToSearch As String = ""
    ''' <summary>
    ''' Collection criteria start as empty list instances, so callers can Add to them straight away;
    ''' an empty list is how "no filter of this kind" is held here.
    ''' </summary>
    Public Property StandardCategoryIDsToSearch As New List(Of Integer)
    Public Property CategoryIDsToSearch As New List(Of Integer)
    Public Property SubCategoryIDsToSearch As New List(Of Integer)
    Public Property EntityIDsToSearch As New List(Of Integer)
    Public Property AffiliationsToSearch As String = ""
    Public Property AffiliationRestriction As String = ""
    Public Property CitiesToSearch As String = ""
    Public Property StatesToSearch As String = ""
    Public Property ZIPsToSearch As New List(Of String)
    Public Property PhonesToSearch As String = ""
    Public Property CountriesToSearch As String = ""
    Public Property ProfileTypeFilter As New List(Of Integer)
    Public Property CustomCriteria As String = ""
    Public Property AffCodesToFilter As String = ""
    Public Property ProfileIDsToSearch As New List(Of Integer)
    Public Property ListingIDsToDisplay As New List(Of Integer)
    ''' <summary>
    ''' These limit flags are independent Booleans. Together their defaults ask for members only,
    ''' organizations only and one result per profile. Nothing in this class rejects contradictory
    ''' combinations, such as LimitSearchToMembers and LimitSearchToNonMembers both True.
    ''' </summary>
    Public Property LimitSearchToMembers As Boolean = True
    Public Property LimitSearchToPrimaryListings As Boolean = False
    Public Property Limit1ResultPerProfile As Boolean = True
    Public Property LimitSearchToOrganizations As Boolean = True
    Public Property LimitSearchToIndividuals As Boolean = False
    Public Property LimitSearchToNonMembers As Boolean = False
    Public Property NewMemberSearch As Boolean = False
    ''' <summary>
    ''' Holds 45 whether or not NewMemberSearch is set; this class does not tie the two properties
    ''' together.
    ''' </summary>
    Public Property DaysToShowNewMembers As Integer = 45
    Public Property SortByCityASC As Boolean = False
    Public Property SortByNameASC As Boolean = False
    ''' <summary>
    ''' Coordinates are kept as text and default to "0", and Distance defaults to 0. No parsing or
    ''' range check happens here, so a non-numeric value is stored unchanged.
    ''' </summary>
    Public Property Latitude As String = "0"
    Public Property Longitude As String = "0"
    Public Property Distance As Integer = 0
    ''' <summary>
    ''' Both paging values default to 0 and are stored without validation.
    ''' </summary>
    Public Property ResultsPerPage As Integer = 0
    Public Property PageNumber As Integer = 0
    ''' <summary>
    ''' The page-type flags are separate Booleans rather than one choice, so several can be True at
    ''' once. Only IsDetailsPage starts True.
    ''' </summary>
    Public Property IsStandardCategoriesPage As Boolean = False
    Public Property IsCategoriesPage As Boolean = False
    Public Property IsResultsPage As Boolean = False
    Public Property IsDetailsPage As Boolean = True

#Region "Optional Vertical Apartment Association Fields"
    ''' <summary>
    ''' Every extra field flag defaults to False, so each optional field must be switched on
    ''' explicitly.
    ''' </summary>
    Public Property Include_VertAptAssoc_ProfileType_Individual_Nickname As Boolean = False
    Public Property Include_VertAptAssoc_ProfileType_Individual_DateEnteredIndustry As Boolean = False
    Public Property Include_VertAptAssoc_ProfileType_Individual_Designations As Boolean = False
    Public Property Include_VertAptAssoc_ProfileType_Individual_Associations As Boolean = False
    Public Property Include_VertAptAssoc_ProfileType_ManagementCompany_TotalUnits As Boolean = False
    Public Property Include_VertAptAssoc_ProfileType_ManagementCompany_VELVETIXId As Boolean = False
    Public Property Include_VertAptAssoc_ProfileType_Owner_TotalUnits As Boolean = False
    Public Property Include_VertAptAssoc_ProfileType_Owner_VELVETIXId As Boolean = False
    Public Property Include_VertAptAssoc_ProfileType_Property_HousingType As Boolean = False
    Public Property Include_VertAptAssoc_ProfileType_Property_PropertyType As Boolean = False
    Public Property Include_VertAptAssoc_ProfileType_Property_YearBuilt As Boolean = False
    Public Property Include_VertAptAssoc_ProfileType_Property_NumberOfUnits As Boolean = False
    Public Property Include_VertAptAssoc_ProfileType_Property_NumberOfBuildings As Boolean = False
    Public Property Include_VertAptAssoc_ProfileType_Property_DistrictNationalCongressional As Boolean = False
    Public Property Include_VertAptAssoc_ProfileType_Property_DistrictStateHouse As Boolean = False
    Public Property Include_VertAptAssoc_ProfileType_Property_DistrictStateSenate As Boolean = False
    Public Property Include_VertAptAssoc_ProfileType_Property_HousingCategory As Boolean = False
    Public Property Include_VertAptAssoc_ProfileType_Property_Owners As Boolean = False
    Public Property Include_VertAptAssoc_ProfileType_Property_ManagementCompanies As Boolean = False
#End Region

    ''' <summary>
    ''' Starts empty, and that empty state is what makes the FieldsToReturn getter load the defaults
    ''' on its first read.
    ''' </summary>
    Private mobj_ListOfFieldsToReturn As New List(Of String)
    Public Property FieldsToReturn As List(Of String)
        Get
            ' The list is filled lazily and in place. For example, on the first read of a new
            ' instance Count is 0, so the 37 default names are added to the stored list itself. A
            ' second read then sees Count 37 and returns the same list without adding anything.
            If mobj_ListOfFieldsToReturn.Count = 0 Then
                mobj_ListOfFieldsToReturn.Add("ListingCategory_Category")
                mobj_ListOfFieldsToReturn.Add("ListingCategory_CategoryID")
                mobj_ListOfFieldsToReturn.Add("ListingSubCategory_SubCategory")
                mobj_ListOfFieldsToReturn.Add("ListingSubCategory_SubCategoryID")
                mobj_ListOfFieldsToReturn.Add("StandardCategory_StandardCategory")
                mobj_ListOfFieldsToReturn.Add("ListingCategory_StandardCategoryID")
                mobj_ListOfFieldsToReturn.Add("Listing_ListingPrefix")
                mobj_ListOfFieldsToReturn.Add("ProperDisplayName")
                mobj_ListOfFieldsToReturn.Add("Profile_DBA")
                mobj_ListOfFieldsToReturn.Add("ProperURLName")
                mobj_ListOfFieldsToReturn.Add("ProperAddress1")
                mobj_ListOfFieldsToReturn.Add("ProperAddress2")
                mobj_ListOfFieldsToReturn.Add("ProperCity")
                mobj_ListOfFieldsToReturn.Add("ProperState")
                mobj_ListOfFieldsToReturn.Add("ProperZip")
                mobj_ListOfFieldsToReturn.Add("ProperZipExt")
                mobj_ListOfFieldsToReturn.Add("Listing_Latitude")
                mobj_ListOfFieldsToReturn.Add("Listing_Longitude")
                mobj_ListOfFieldsToReturn.Add("ProperEmail")
                mobj_ListOfFieldsToReturn.Add("ProperWebsite")
                mobj_ListOfFieldsToReturn.Add("ProperDescr")
                mobj_ListOfFieldsToReturn.Add("ProperShortDescr")
                mobj_ListOfFieldsToReturn.Add("ProperWorkPhone")
                mobj_ListOfFieldsToReturn.Add("ProperHomeOtherPhone")
                mobj_ListOfFieldsToReturn.Add("ProperFax")
                mobj_ListOfFieldsToReturn.Add("Listing_BusinessLogo")
                mobj_ListOfFieldsToReturn.Add("Listing_ListingID")
                mobj_ListOfFieldsToReturn.Add("MC_ReportName")
                mobj_ListOfFieldsToReturn.Add("MC_ProfileID")
                mobj_ListOfFieldsToReturn.Add("MC_Email")
                mobj_ListOfFieldsToReturn.Add("ListingType_ListingType")
                mobj_ListOfFieldsToReturn.Add("ListingTypeDetails_ListingType")
                mobj_ListOfFieldsToReturn.Add("Profile_ProfileID")
                mobj_ListOfFieldsToReturn.Add("Member_MemberSince")
                mobj_ListOfFieldsToReturn.Add("Listing_ProductsAndServices")
                mobj_ListOfFieldsToReturn.Add("Listing_DefaultAppearance")
                mobj_ListOfFieldsToReturn.Add("Profile_Country")
                Return mobj_ListOfFieldsToReturn
            Else
                Return mobj_ListOfFieldsToReturn
            End If
        End Get
        Set(value As List(Of String))
            ' Stores the caller's list reference as given. If that list is empty, the next Get
            ' adds the defaults into the caller's own list. If it is Nothing, the next Get throws
            ' when it reads Count.
            mobj_ListOfFieldsToReturn = value
        End Set
    End Property

    ''' <summary>
    ''' The text is kept and returned exactly as assigned; nothing in this class generates or
    ''' inspects it.
    ''' </summary>
    Private _SQL As String = ""
    Public Property SQL As String
        Get
            Return _SQL
        End Get
        Set(value As String)
            _SQL = value
        End Set
    End Property
#End Region


End Class
