Imports System.Web
Imports WelviNo

''' <summary>
''' Marked serializable, so the entire search state, including the result DataSet and the found-ID
''' lists, can be serialized with the instance; that only succeeds when everything placed in the
''' ArrayLists is itself serializable.
''' </summary>
<Serializable()> Public Class WC_DirectoryManager

#Region "Class Variables"

    ''' <summary>
    ''' Shared result set returned by the DataSet search methods. Each of them removes any existing
    ''' table of the same name before adding the new one, because a DataSet cannot hold two tables
    ''' with one name, so it holds at most one category, one name and one affiliation table at a
    ''' time.
    ''' </summary>
    Private dsSearchResults As New DataSet
    ''' <summary>
    ''' Search words; every element is read as a String. Blank or whitespace-only entries are
    ''' skipped by all the where builders, so a list holding only blanks makes them fall back to
    ''' (1=1) and match every record the other filters allow.
    ''' </summary>
    Private mary_KeywordsToSearch As New ArrayList
    ''' <summary>
    ''' Category IDs that CategoryIDSearch turns into an IN list. The StandardCategoryIDsToSearch
    ''' setter appends to this same list, so replacing it through the CategoryIDsToSearch setter
    ''' afterwards discards those mapped IDs.
    ''' </summary>
    Private mary_CategoryIDsToSearch As New ArrayList
    Private mary_SubCategoryIDsToSearch As New ArrayList
    Private mary_StandardCategoryIDsToSearch As New ArrayList
    ''' <summary>
    ''' SearchAgainstCategories, SearchAgainstAffiliations and SearchAgainstNames pick which queries
    ''' KeywordSearch runs; with the defaults the category and name queries run and the affiliation
    ''' query is skipped. SearchAgainstCategories also gates CategorySearch and
    ''' AllCategoriesListSearch.
    ''' </summary>
    Private mbol_SearchAgainstCategories As Boolean = True
    Private mbol_SearchAgainstAffiliations As Boolean = False
    Private mbol_SearchAgainstNames As Boolean = True
    ''' <summary>
    ''' Adds an OR test on MC_ReportName to each keyword's alternatives in the name query; the other
    ''' queries ignore it.
    ''' </summary>
    Private mbol_SearchAgainstMainContactNames As Boolean = False
    ''' <summary>
    ''' On by default, so unless a caller turns it off every query keeps only rows with
    ''' Profile_Member = 1.
    ''' </summary>
    Private mbol_LimitSearchToMembers As Boolean = True
    ''' <summary>
    ''' On by default; adds the Listing_Active, Listing_Weblisting and expiry test, where a listing
    ''' that expires passes only while Listing_DateExpires is today or later.
    ''' </summary>
    Private mbol_LimitSearchToValidListingRecords As Boolean = True
    Private mbol_SearchPrimaryListingsOnly As Boolean = False
    ''' <summary>
    ''' SearchOrganizationsOnly and SearchIndividualsOnly add Profile_OrgInd = 1 and Profile_OrgInd
    ''' = 0 respectively; setting both puts both conditions in one clause joined by AND, which no
    ''' row can satisfy, so the result is empty.
    ''' </summary>
    Private mbol_SearchOrganizationsOnly As Boolean = False
    Private mbol_SearchIndividualsOnly As Boolean = False
    ''' <summary>
    ''' Read only by AddFoundResult: when on, a listing is kept only if its profile has not already
    ''' been recorded, so at most one listing per profile reaches ListingIDsFound.
    ''' </summary>
    Private mbol_Limit1ResultPerProfile As Boolean = False
    ''' <summary>
    ''' When on, every where builder throws unless RequiredAffiliationCodes has at least one entry,
    ''' and then keeps only profiles holding one or more of those codes in AffPro.
    ''' </summary>
    Private mbol_LimitSearchToCertainAffiliationCodes As Boolean = False
    ''' <summary>
    ''' Address, contact and status lists. Each non-empty list becomes an IN filter on its column
    ''' and an empty list adds no filter; values within one list are alternatives, while different
    ''' lists are combined with AND.
    ''' </summary>
    Private mary_City As New ArrayList
    Private mary_State As New ArrayList
    Private mary_Zip As New ArrayList
    Private mary_Phone As New ArrayList
    Private mary_Website As New ArrayList
    Private mary_Country As New ArrayList
    Private mary_ProfileStatus As New ArrayList
    Private mary_RequiredAffiliationCodes As New ArrayList
    ''' <summary>
    ''' Raw condition text, trimmed and appended in parentheses with AND to every where clause; it
    ''' must be valid SQL against the columns of the view each query reads.
    ''' </summary>
    Private mstr_CustomCriteria As String = ""
    ''' <summary>
    ''' Set by the affiliation and name queries. The name flag is recomputed on each name query,
    ''' while the affiliation flag is only ever set to True, so once an affiliation query has found
    ''' rows it stays True for the instance.
    ''' </summary>
    Private mbol_HasAffiliationResults As Boolean = False
    Private mbol_HasNameResults As Boolean = False
    ''' <summary>
    ''' Fixed names given to the result tables, used both to create them and to find and remove
    ''' earlier copies in dsSearchResults.
    ''' </summary>
    Private mstr_CategoryResultsTableName As String = "CategoryResults"
    Private mstr_AffiliationResultsTableName As String = "AffiliationResults"
    Private mstr_NameResultsTableName As String = "NameResults"
    ''' <summary>
    ''' Found-ID lists filled through AddFoundResult without duplicates. ListingIDsFound keeps
    ''' insertion order, which is the order GetDirectoryListings passes on.
    ''' </summary>
    Private mary_ListingIDsFound As New ArrayList
    Private mary_ProfileIDsFound As New ArrayList
    Private mary_CategoryIDsFound As New ArrayList
    Private mary_SubCategoryIDsFound As New ArrayList
    ''' <summary>
    ''' Log of every SQL command built by the search methods, each appended after three line breaks;
    ''' nothing in this class clears it, so it grows for the life of the instance.
    ''' </summary>
    Private mstr_SQLToExecute As String = ""
    ''' <summary>
    ''' EntityID adds an equality filter when above zero and Entities adds an IN filter when
    ''' non-empty; if both are set both filters apply together.
    ''' </summary>
    Private mint_EntityID As Integer = 0
    Private mary_Entities As New ArrayList
    ''' <summary>
    ''' ShowAllCategories makes the category where clause leave out the keyword part.
    ''' CategoryAlphaStartLetter, when not blank, is trimmed, has single quotes doubled and is
    ''' compared with the first character of ListingCategory_Category.
    ''' </summary>
    Private mbol_ShowAllCategories As Boolean = False
    Private mstr_CategoryAlphaStartLetter As String = ""
    ''' <summary>
    ''' Used by the category, name and affiliation where clauses to keep only members whose
    ''' Member_MemberSince falls within the recent window; CategoryIDSearch and SubCategoryIDSearch
    ''' do not apply it.
    ''' </summary>
    Private mbol_NewMemberSearch As Boolean = False
    ''' <summary>
    ''' Distance starts non-empty, so the distance filter switches on as soon as both
    ''' StartLocationLat and StartLocationLong are set. All three are parsed with CDbl while the
    ''' clause is built, so a non-numeric value throws before any query runs.
    ''' </summary>
    Private mstr_Distance As String = "5000"
    Private mstr_StartLocationLat As String = ""
    Private mstr_StartLocationLong As String = ""

#End Region

#Region "Class Properties"

    Public Property KeywordsToSearch() As ArrayList
        Get
            Return mary_KeywordsToSearch
        End Get
        Set(ByVal value As ArrayList)
            mary_KeywordsToSearch = value
        End Set
    End Property
    ''' <summary>
    ''' Appends without trimming or removing duplicates; the where builders skip blank entries and
    ''' join the rest with OR, so each extra keyword widens the search.
    ''' </summary>
    Public Sub AddKeywordToSearch(ByVal Keyword As String)
        mary_KeywordsToSearch.Add(Keyword)
    End Sub
    Public Property CategoryIDsToSearch() As ArrayList
        Get
            Return mary_CategoryIDsToSearch
        End Get
        Set(ByVal value As ArrayList)
            mary_CategoryIDsToSearch = value
        End Set
    End Property
    Public Property SubCategoryIDsToSearch() As ArrayList
        Get
            Return mary_SubCategoryIDsToSearch
        End Get
        Set(ByVal value As ArrayList)
            mary_SubCategoryIDsToSearch = value
        End Set
    End Property
    ''' <summary>
    ''' Setting this list also resolves each standard category ID through
    ''' WC_CategoryManager.GetCategoryIDsFromStandardCategoryID and appends the resulting IDs to
    ''' both CategoryIDsToSearch and CategoryIDsFound, so HasCategoryResults turns True without any
    ''' query. The elements must convert to Integer for the loop, and assigning Nothing throws at
    ''' the Count check.
    ''' </summary>
    Public Property StandardCategoryIDsToSearch() As ArrayList
        Get
            Return mary_StandardCategoryIDsToSearch
        End Get
        Set(ByVal value As ArrayList)
            mary_StandardCategoryIDsToSearch = value
            If mary_StandardCategoryIDsToSearch.Count > 0 Then
                Dim lobj_CategoryMgr As New WC_CategoryManager
                For Each lint_StandardCategoryID As Integer In mary_StandardCategoryIDsToSearch
                    ' No duplicate check here, unlike AddFoundResult; a category reached from two
                    ' standard IDs, or a repeated assignment of this property, appears more than
                    ' once in both lists.
                    For Each lint_CategoryID As Integer In lobj_CategoryMgr.GetCategoryIDsFromStandardCategoryID(lint_StandardCategoryID)
                        mary_CategoryIDsToSearch.Add(lint_CategoryID)
                        mary_CategoryIDsFound.Add(lint_CategoryID)
                    Next
                Next
            End If
        End Set
    End Property
    ''' <summary>
    ''' True when any category ID has been recorded, whether by a query, by StandardCategorySearch
    ''' or by the StandardCategoryIDsToSearch setter.
    ''' </summary>
    Public ReadOnly Property HasCategoryResults() As Boolean
        Get
            If mary_CategoryIDsFound.Count > 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
    ''' <summary>
    ''' True when any sub-category ID above zero has been recorded; among the searches only the
    ''' category keyword query passes sub-category IDs to AddFoundResult.
    ''' </summary>
    Public ReadOnly Property HasSubCategoryResults() As Boolean
        Get
            If mary_SubCategoryIDsFound.Count > 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
    Public ReadOnly Property HasAffiliationResults() As Boolean
        Get
            Return mbol_HasAffiliationResults
        End Get
    End Property
    Public ReadOnly Property HasNameResults() As Boolean
        Get
            Return mbol_HasNameResults
        End Get
    End Property
    ''' <summary>
    ''' True when ListingIDsFound is non-empty; listings come from the name query and the two ID
    ''' searches, or from a caller assigning ListingIDsFound.
    ''' </summary>
    Public ReadOnly Property HasListingIDResults() As Boolean
        Get
            If mary_ListingIDsFound.Count > 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
    ''' <summary>
    ''' Profiles are recorded by the name, affiliation and ID searches, including the profile looked
    ''' up for a listing passed to AddFoundResult without one.
    ''' </summary>
    Public ReadOnly Property HasProfileIDResults() As Boolean
        Get
            If mary_ProfileIDsFound.Count > 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
    Public ReadOnly Property CategoryResultsTableName() As String
        Get
            Return mstr_CategoryResultsTableName
        End Get
    End Property
    Public ReadOnly Property AffiliationResultsTableName() As String
        Get
            Return mstr_AffiliationResultsTableName
        End Get
    End Property
    Public ReadOnly Property NameResultsTableName() As String
        Get
            Return mstr_NameResultsTableName
        End Get
    End Property
    ''' <summary>
    ''' Read-only view of the accumulated command log; the scalar profile lookup in AddFoundResult
    ''' is not written to it.
    ''' </summary>
    Public ReadOnly Property SQLToExecute() As String
        Get
            Return mstr_SQLToExecute
        End Get
    End Property
    Public Property SearchAgainstCategories() As Boolean
        Get
            Return mbol_SearchAgainstCategories
        End Get
        Set(ByVal value As Boolean)
            mbol_SearchAgainstCategories = value
        End Set
    End Property
    Public Property SearchAgainstAffiliations() As Boolean
        Get
            Return mbol_SearchAgainstAffiliations
        End Get
        Set(ByVal value As Boolean)
            mbol_SearchAgainstAffiliations = value
        End Set
    End Property
    Public Property SearchAgainstNames() As Boolean
        Get
            Return mbol_SearchAgainstNames
        End Get
        Set(ByVal value As Boolean)
            mbol_SearchAgainstNames = value
        End Set
    End Property
    Public Property SearchAgainstMainContactNames() As Boolean
        Get
            Return mbol_SearchAgainstMainContactNames
        End Get
        Set(ByVal value As Boolean)
            mbol_SearchAgainstMainContactNames = value
        End Set
    End Property
    Public Property LimitSearchToMembers() As Boolean
        Get
            Return mbol_LimitSearchToMembers
        End Get
        Set(ByVal value As Boolean)
            mbol_LimitSearchToMembers = value
        End Set
    End Property
    Public Property LimitSearchToCertainAffiliationCodes() As Boolean
        Get
            Return mbol_LimitSearchToCertainAffiliationCodes
        End Get
        Set(ByVal value As Boolean)
            mbol_LimitSearchToCertainAffiliationCodes = value
        End Set
    End Property
    Public Property SearchPrimaryListingsOnly() As Boolean
        Get
            Return mbol_SearchPrimaryListingsOnly
        End Get
        Set(ByVal value As Boolean)
            mbol_SearchPrimaryListingsOnly = value
        End Set
    End Property
    Public Property SearchOrganizationsOnly() As Boolean
        Get
            Return mbol_SearchOrganizationsOnly
        End Get
        Set(ByVal value As Boolean)
            mbol_SearchOrganizationsOnly = value
        End Set
    End Property
    Public Property SearchIndividualsOnly() As Boolean
        Get
            Return mbol_SearchIndividualsOnly
        End Get
        Set(ByVal value As Boolean)
            mbol_SearchIndividualsOnly = value
        End Set
    End Property
    Public Property LimitSearchToValidListingRecords() As Boolean
        Get
            Return mbol_LimitSearchToValidListingRecords
        End Get
        Set(ByVal value As Boolean)
            mbol_LimitSearchToValidListingRecords = value
        End Set
    End Property
    Public Property Limit1ResultPerProfile() As Boolean
        Get
            Return mbol_Limit1ResultPerProfile
        End Get
        Set(ByVal value As Boolean)
            mbol_Limit1ResultPerProfile = value
        End Set
    End Property
    ''' <summary>
    ''' The found-list setters replace the live lists that AddFoundResult appends to, so a caller
    ''' can reset results by assigning new empty lists before another search.
    ''' </summary>
    Public Property ListingIDsFound() As ArrayList
        Get
            Return mary_ListingIDsFound
        End Get
        Set(ByVal value As ArrayList)
            mary_ListingIDsFound = value
        End Set
    End Property
    Public Property ProfileIDsFound() As ArrayList
        Get
            Return mary_ProfileIDsFound
        End Get
        Set(ByVal value As ArrayList)
            mary_ProfileIDsFound = value
        End Set
    End Property
    Public Property CategoryIDsFound() As ArrayList
        Get
            Return mary_CategoryIDsFound
        End Get
        Set(ByVal value As ArrayList)
            mary_CategoryIDsFound = value
        End Set
    End Property
    Public Property SubCategoryIDsFound() As ArrayList
        Get
            Return mary_SubCategoryIDsFound
        End Get
        Set(ByVal value As ArrayList)
            mary_SubCategoryIDsFound = value
        End Set
    End Property
    Public Property EntityID() As Integer
        Get
            Return mint_EntityID
        End Get
        Set(ByVal value As Integer)
            mint_EntityID = value
        End Set
    End Property
    Public Property Entities() As ArrayList
        Get
            Return mary_Entities
        End Get
        Set(ByVal value As ArrayList)
            mary_Entities = value
        End Set
    End Property
    Public Property City() As ArrayList
        Get
            Return mary_City
        End Get
        Set(ByVal value As ArrayList)
            mary_City = value
        End Set
    End Property
    Public Property State() As ArrayList
        Get
            Return mary_State
        End Get
        Set(ByVal value As ArrayList)
            mary_State = value
        End Set
    End Property
    Public Property Zip() As ArrayList
        Get
            Return mary_Zip
        End Get
        Set(ByVal value As ArrayList)
            mary_Zip = value
        End Set
    End Property
    Public Property Phone() As ArrayList
        Get
            Return mary_Phone
        End Get
        Set(ByVal value As ArrayList)
            mary_Phone = value
        End Set
    End Property
    Public Property Website() As ArrayList
        Get
            Return mary_Website
        End Get
        Set(ByVal value As ArrayList)
            mary_Website = value
        End Set
    End Property
    Public Property Country() As ArrayList
        Get
            Return mary_Country
        End Get
        Set(ByVal value As ArrayList)
            mary_Country = value
        End Set
    End Property
    Public Property ProfileStatus() As ArrayList
        Get
            Return mary_ProfileStatus
        End Get
        Set(ByVal value As ArrayList)
            mary_ProfileStatus = value
        End Set
    End Property
    Public Property RequiredAffiliationCodes() As ArrayList
        Get
            Return mary_RequiredAffiliationCodes
        End Get
        Set(ByVal value As ArrayList)
            mary_RequiredAffiliationCodes = value
        End Set
    End Property
    Public Property ShowAllCategories() As Boolean
        Get
            Return mbol_ShowAllCategories
        End Get
        Set(ByVal value As Boolean)
            mbol_ShowAllCategories = value
        End Set
    End Property
    Public Property CategoryAlphaStartLetter() As String
        Get
            Return mstr_CategoryAlphaStartLetter
        End Get
        Set(ByVal value As String)
            mstr_CategoryAlphaStartLetter = value
        End Set
    End Property
    Public Property CustomCriteria() As String
        Get
            Return mstr_CustomCriteria
        End Get
        Set(ByVal value As String)
            mstr_CustomCriteria = value
        End Set
    End Property
    Public Property NewMemberSearch() As Boolean
        Get
            Return mbol_NewMemberSearch
        End Get
        Set(ByVal value As Boolean)
            mbol_NewMemberSearch = value
        End Set
    End Property
    ''' <summary>
    ''' Held as text and converted with CDbl only when a where clause is built; an empty string
    ''' turns the distance filter off.
    ''' </summary>
    Public Property Distance() As String
        Get
            Return mstr_Distance
        End Get
        Set(ByVal value As String)
            mstr_Distance = value
        End Set
    End Property
    Public Property StartLocationLat() As String
        Get
            Return mstr_StartLocationLat
        End Get
        Set(ByVal value As String)
            mstr_StartLocationLat = value
        End Set
    End Property
    Public Property StartLocationLong() As String
        Get
            Return mstr_StartLocationLong
        End Get
        Set(ByVal value As String)
            mstr_StartLocationLong = value
        End Set
    End Property

#End Region

#Region "Class Methods"

#Region "Control Flow Methods"

    ''' <summary>
    ''' Records one search hit in the found lists, with zero meaning "not supplied" for every
    ''' argument. Category and sub-category IDs above zero are added once each. A listing ID above
    ''' zero is added unless already present; when Limit1ResultPerProfile is on it is also dropped
    ''' if its profile is already recorded or if no profile ID was passed, because that check runs
    ''' before the profile lookup below. Last, the profile ID, looked up from Listing when only a
    ''' listing was given, is added once.
    ''' </summary>
    Public Sub AddFoundResult(Optional ByVal ListingID As Integer = 0, Optional ByVal ProfileID As Integer = 0, Optional ByVal CategoryID As Integer = 0, Optional ByVal SubCategoryID As Integer = 0)
        If Not mary_CategoryIDsFound.Contains(CategoryID) And CategoryID > 0 Then mary_CategoryIDsFound.Add(CategoryID)
        If Not mary_SubCategoryIDsFound.Contains(SubCategoryID) And SubCategoryID > 0 Then mary_SubCategoryIDsFound.Add(SubCategoryID)
        ' Example with Limit1ResultPerProfile on: AddFoundResult(10, 5) adds listing 10 and then
        ' profile 5; a later AddFoundResult(11, 5) finds profile 5 already recorded and skips
        ' listing 11, so only the first listing seen for each profile survives.
        If Not mary_ListingIDsFound.Contains(ListingID) And ListingID > 0 Then
            If mbol_Limit1ResultPerProfile Then
                If Not mary_ProfileIDsFound.Contains(ProfileID) And ProfileID > 0 Then
                    mary_ListingIDsFound.Add(ListingID)
                End If
            Else
                mary_ListingIDsFound.Add(ListingID)
            End If
        End If
        ' Only a listing passed without a profile triggers this per-call scalar query on Listing;
        ' the returned profile ID is used just for the profile list below.
        If ListingID > 0 And ProfileID = 0 Then
            Dim lobj_Data As New WC_Data("")
            Dim lstr_Command As String = "Select profileID From Listing Where ListingID = " & ListingID.ToString()
            ProfileID = lobj_Data.ExecuteScalarCommand(lstr_Command, WC_Data.ExpectedType.NumberType, Nothing, Nothing)
            lobj_Data.Dispose()
            lobj_Data = Nothing
        End If
        ' Profile IDs recorded by earlier searches on this instance stay in the list, so with
        ' Limit1ResultPerProfile they also suppress listings found by later searches.
        If Not mary_ProfileIDsFound.Contains(ProfileID) And ProfileID > 0 Then mary_ProfileIDsFound.Add(ProfileID)
    End Sub

#End Region

#Region "Searching Methods"

#Region "Keyword Search"

    ''' <summary>
    ''' Runs the keyword queries selected by the SearchAgainst flags in the order categories, names,
    ''' affiliations, each replacing its earlier table in dsSearchResults, and returns that same
    ''' DataSet. The order matters for the found lists: the name query clears ListingIDsFound before
    ''' adding its rows, and the affiliation query then adds profiles on top without clearing
    ''' anything.
    ''' </summary>
    Public Function KeywordSearch() As DataSet
        Try
            'Set key variables if not set
            If mary_KeywordsToSearch Is Nothing Then
                mary_KeywordsToSearch = New ArrayList
                mary_KeywordsToSearch.Add("")
            ElseIf mary_KeywordsToSearch.Count = 0 Then
                mary_KeywordsToSearch.Add("")
            ElseIf mary_KeywordsToSearch.Count = 1 And mary_KeywordsToSearch(0).trim = "" Then
            End If

            'Perform the searches
            If dsSearchResults.Tables(CategoryResultsTableName) IsNot Nothing Then dsSearchResults.Tables.Remove(CategoryResultsTableName)
            ' The old category table was removed unconditionally just before, so with
            ' SearchAgainstCategories off the returned DataSet has no category table. When it runs
            ' and returns rows, the query also refills CategoryIDsFound and SubCategoryIDsFound.
            If mbol_SearchAgainstCategories Then dsSearchResults.Tables.Add(GetCategoryKeywordResultsTable())

            'If the affiliations or names fail to find any results then let them run a soft search and use all words from the keyword
            If dsSearchResults.Tables(mstr_NameResultsTableName) IsNot Nothing Then dsSearchResults.Tables.Remove(mstr_NameResultsTableName)
            ' The name query runs up to two passes and sets HasNameResults; see
            ' GetNameKeywordResultsTable.
            If mbol_SearchAgainstNames Then dsSearchResults.Tables.Add(GetNameKeywordResultsTable(""))
            If dsSearchResults.Tables(AffiliationResultsTableName) IsNot Nothing Then dsSearchResults.Tables.Remove(AffiliationResultsTableName)
            ' Off by default; when on, adds the affiliation table and records the profiles it
            ' finds.
            If mbol_SearchAgainstAffiliations Then dsSearchResults.Tables.Add(GetAffiliationKeywordResultsTable())
        Catch ex As Exception
            ' Callers receive a new plain Exception whose message is this prefix plus the original
            ' message; the original exception is not attached as an inner exception.
            Throw New Exception("Error performing KeywordSearch.  " & ex.Message)
        End Try

        Return dsSearchResults
    End Function

#End Region

#Region "Category Searching"
    ''' <summary>
    ''' Requires at least one entry in CategoryIDsToSearch, then runs the same category query
    ''' KeywordSearch uses, whose where clause is built from the keyword list and the shared
    ''' filters, and returns dsSearchResults.
    ''' </summary>
    Public Function CategorySearch() As DataSet
        Try
            'Set key variables if not set
            If mary_CategoryIDsToSearch.Count = 0 Then
                Throw New Exception("The category ids to search property must be set before running a keyword search")
            End If

            'Perform the searches
            If dsSearchResults.Tables(CategoryResultsTableName) IsNot Nothing Then dsSearchResults.Tables.Remove(CategoryResultsTableName)
            ' The earlier category table is removed whatever the flag says, so with
            ' SearchAgainstCategories off the DataSet comes back without one.
            If mbol_SearchAgainstCategories Then dsSearchResults.Tables.Add(GetCategoryKeywordResultsTable())
        Catch ex As Exception
            Throw ex
        End Try

        Return dsSearchResults
    End Function

    ''' <summary>
    ''' Resolves each standard category ID into category IDs and records them through
    ''' AddFoundResult, so unlike the StandardCategoryIDsToSearch setter it skips duplicates and
    ''' leaves CategoryIDsToSearch unchanged. An empty list does nothing.
    ''' </summary>
    Public Sub StandardCategorySearch()
        Try
            If mary_StandardCategoryIDsToSearch.Count > 0 Then
                Dim lobj_CategoryMgr As New WC_CategoryManager
                For Each lint_StandardCategoryID As Integer In mary_StandardCategoryIDsToSearch
                    For Each lint_CategoryID As Integer In lobj_CategoryMgr.GetCategoryIDsFromStandardCategoryID(lint_StandardCategoryID)
                        AddFoundResult(0, 0, lint_CategoryID, 0)
                    Next
                Next
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Requires ShowAllCategories to be True, which makes GetCategoryWhereClause leave out the
    ''' keyword part, so the category query returns every category and sub-category pair that passes
    ''' the other filters.
    ''' </summary>
    Public Function AllCategoriesListSearch() As DataSet
        Try
            If ShowAllCategories = False Then
                Throw New Exception("The ShowAllCategories to search property must be set to true before running a AllCategoriesListSearch")
            End If

            'Perform the searches
            If dsSearchResults.Tables(CategoryResultsTableName) IsNot Nothing Then dsSearchResults.Tables.Remove(CategoryResultsTableName)
            If mbol_SearchAgainstCategories Then dsSearchResults.Tables.Add(GetCategoryKeywordResultsTable())
        Catch ex As Exception
            Throw ex
        End Try

        Return dsSearchResults
    End Function
    ''' <summary>
    ''' Finds listings whose Listing_CategoryID is in CategoryIDsToSearch, applying the shared
    ''' filters except NewMemberSearch, and feeds each row to AddFoundResult. It returns nothing and
    ''' does not clear ListingIDsFound, so its hits add to any earlier results. An empty category
    ''' list makes it a no-op.
    ''' </summary>
    Public Sub CategoryIDSearch()
        Dim aryResults As New ArrayList
        Try
            If mary_CategoryIDsToSearch.Count > 0 Then
                'Create the base part of the where clause
                Dim lstr_WhereClause As String = ""

                'Add the Category search criteria
                Dim lobj_Data As New WC_Data("")
                ' The clause always starts empty here, so this seeds it with (1=1) and every
                ' following filter can begin with AND.
                If lstr_WhereClause.Trim = "" Then lstr_WhereClause = " (1=1) "
                lstr_WhereClause &= " AND (Listing_CategoryID in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_CategoryIDsToSearch, False) & "))"

                'Determine if only listings wiht a certain category name starting letter need to be returned
                If mstr_CategoryAlphaStartLetter.Trim <> "" Then
                    ' LEFT(..., 1) yields one character, so only a single-letter value can ever
                    ' match.
                    lstr_WhereClause &= " AND (LEFT(ListingCategory_Category, 1) = '" & mstr_CategoryAlphaStartLetter.Trim.Replace("'", "''") & "') "
                End If

                'Add the members only criteria
                If mbol_LimitSearchToMembers Then lstr_WhereClause &= " AND (Profile_Member = 1)"

                If mbol_LimitSearchToCertainAffiliationCodes Then
                    If mary_RequiredAffiliationCodes.Count = 0 Then Throw New Exception("When setting LimitSearchToCertainAffiliationCodes you must also then set RequiredAffiliationCodes to determien which affiliation codes to look for.")
                    ' Counts AffPro rows for the row's profile whose AffCode is in
                    ' RequiredAffiliationCodes; a count above zero means the profile holds at
                    ' least one required code.
                    lstr_WhereClause &= " AND ( (Select count(*) From AffPro Where Affpro.ProfileID = Profile_ProfileID And Affpro.AffCode in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_RequiredAffiliationCodes, True) & ")) > 0 )"
                End If

                'Add the search against primary listings only criteria
                If mbol_SearchPrimaryListingsOnly Then lstr_WhereClause &= " AND (Listing_PrimaryListing = 1)"

                'Add the search against organziations only criteria
                If mbol_SearchOrganizationsOnly Then lstr_WhereClause &= " AND (Profile_OrgInd = 1)"

                'Add the search against individuals only criteria
                If mbol_SearchIndividualsOnly Then lstr_WhereClause &= " AND (Profile_OrgInd = 0)"

                'Add the entity id critiera if it exists
                If mint_EntityID > 0 Then lstr_WhereClause &= " AND (Listing_EntityID = " & mint_EntityID.ToString() & ")"
                ' Combined with AND with the EntityID test above, so when both are set a listing
                ' must satisfy both.
                If mary_Entities.Count > 0 Then lstr_WhereClause &= " AND (Listing_EntityID in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_Entities, False) & "))"

                'Add the City Criteria
                If mary_City.Count > 0 Then
                    lstr_WhereClause &= " AND (ProperCity in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_City, True) & "))"
                End If
                'Add the State critiera as needed
                If mary_State.Count > 0 Then
                    lstr_WhereClause &= " AND (ProperState in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_State, True) & "))"
                End If
                'Add the Zip criteria as needed
                If mary_Zip.Count > 0 Then
                    lstr_WhereClause &= " AND (ProperZip in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_Zip, True) & "))"
                End If
                'Add the Country Criteria
                If mary_Country.Count > 0 Then
                    lstr_WhereClause &= " AND (Profile_Country in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_Country, True) & "))"
                End If

                'Add the Phone criteria as needed
                If mary_Phone.Count > 0 Then
                    lstr_WhereClause &= " AND "
                    lstr_WhereClause &= "("
                    ' Both sides are cleaned before comparing: the stored phone in SQL by
                    ' GetSafePhoneSQLFieldName and each searched number by
                    ' GetSafePhoneNumberValue, so a search for '555.123.4567' matches a stored
                    ' '(555) 123-4567' because both become '5551234567'.
                    lstr_WhereClause &= "(" & GetSafePhoneSQLFieldName("Profile_WorkPhone") & " in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(ConvertArrayListValuesToSafePhoneNumberValues(mary_Phone), True) & ")) "
                    lstr_WhereClause &= " OR "
                    ' The second test matches numbers searched without an area code: characters 4
                    ' to 10 of the cleaned stored phone, so '(555) 123-4567' gives '1234567' and
                    ' matches a search for '123-4567'.
                    lstr_WhereClause &= "(" & GetSafePhoneSQLFieldNameWithOutAreaCode("Profile_WorkPhone") & " in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(ConvertArrayListValuesToSafePhoneNumberValues(mary_Phone), True) & ")) "
                    lstr_WhereClause &= " )"
                End If

                'Add the website criteria as needed
                If mary_Website.Count > 0 Then
                    lstr_WhereClause &= " AND (" & GetSafeWebsiteSQLFieldName("Profile_Website") & " in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(ConvertArrayListValuesToSafeWebsiteValues(mary_Website), True) & "))"
                End If
                'Add the Profile Status Criteria
                If mary_ProfileStatus.Count > 0 Then
                    lstr_WhereClause &= " AND (Profile_CustStatus in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_ProfileStatus, True) & "))"
                End If

                'Add the custom criteria if any was specified
                If mstr_CustomCriteria.Trim <> "" Then lstr_WhereClause &= " AND (" & mstr_CustomCriteria.Trim & ")"
                'Add the location search criteria
                If mstr_Distance <> "" And mstr_StartLocationLat <> "" And mstr_StartLocationLong <> "" Then lstr_WhereClause &= " AND (( 3959 * acos( cos( radians(" & CDbl(mstr_StartLocationLat) & ") ) * cos( radians( listing_latitude ) ) * cos( radians(listing_Longitude) - radians(" & CDbl(mstr_StartLocationLong) & ")) + sin(radians(" & CDbl(mstr_StartLocationLat) & ")) * sin( radians(listing_latitude)))) < " & CDbl(mstr_Distance) & ")"

                ' Applied unconditionally, so inactive profiles never appear whatever the flags.
                lstr_WhereClause &= " AND (Profile_Inactive = 0)"

                'Add the valid listing criteria
                If mbol_LimitSearchToValidListingRecords Then lstr_WhereClause &= " AND Listing_Active = 1 AND Listing_Weblisting = 1 AND " & _
                "(Listing_Expires = 0 or (Listing_Expires = 1 And Listing_DateExpires >='" & Date.Today.ToShortDateString() & "') )"

                'Add the Where command to the Where clause
                lstr_WhereClause = " WHERE " & lstr_WhereClause

                'Assemble para 7 - the SQL command to execute
                Dim lstr_Command As String = "Select Listing_ListingID, Profile_ProfileID from Listing_View " & lstr_WhereClause & " Order By Listing_PrimaryListing DESC"
                ' Logged before execution, so a failing command is still visible in SQLToExecute.
                mstr_SQLToExecute &= vbCrLf & vbCrLf & vbCrLf & lstr_Command

                'Run the query
                lobj_Data.OpenDataReader(lstr_Command, CommandType.Text, Nothing)
                Do While lobj_Data.DataReader.Read()
                    ' Rows arrive with primary listings first because of the ORDER BY, so with
                    ' Limit1ResultPerProfile the listing kept for a profile is its primary one
                    ' whenever that listing is among the rows. GetInt32 expects both columns to be
                    ' integer-typed.
                    AddFoundResult(CInt(lobj_Data.DataReader.GetInt32(0)), CInt(lobj_Data.DataReader.GetInt32(1)), 0, 0)
                Loop
                ' The reader is closed before the WC_Data object is disposed.
                lobj_Data.CloseDataReader()
                'Cleanup anything that needs to be cleaned up
                lobj_Data.Dispose()

            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Same as CategoryIDSearch but filters on Listing_SubCategoryID using SubCategoryIDsToSearch;
    ''' its hits go into the same found lists, so calling both accumulates the listings of each.
    ''' </summary>
    Public Sub SubCategoryIDSearch()
        Dim aryResults As New ArrayList
        Try
            If mary_SubCategoryIDsToSearch.Count > 0 Then
                'Create the base part of the where clause
                Dim lstr_WhereClause As String = ""

                'Add the Category search criteria
                Dim lobj_Data As New WC_Data("")
                If lstr_WhereClause.Trim = "" Then lstr_WhereClause = " (1=1) "
                ' The sub-category IDs form the IN list, while the start-letter filter below still
                ' tests the parent category name, not the sub-category name.
                lstr_WhereClause &= " AND (Listing_SubCategoryID in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_SubCategoryIDsToSearch, False) & "))"

                'Determine if only listings wiht a certain category name starting letter need to be returned
                If mstr_CategoryAlphaStartLetter.Trim <> "" Then
                    lstr_WhereClause &= " AND (LEFT(ListingCategory_Category, 1) = '" & mstr_CategoryAlphaStartLetter.Trim.Replace("'", "''") & "') "
                End If

                'Add the members only criteria
                If mbol_LimitSearchToMembers Then lstr_WhereClause &= " AND (Profile_Member = 1)"

                If mbol_LimitSearchToCertainAffiliationCodes Then
                    If mary_RequiredAffiliationCodes.Count = 0 Then Throw New Exception("When setting LimitSearchToCertainAffiliationCodes you must also then set RequiredAffiliationCodes to determien which affiliation codes to look for.")
                    lstr_WhereClause &= " AND ( (Select count(*) From AffPro Where Affpro.ProfileID = Profile_ProfileID And Affpro.AffCode in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_RequiredAffiliationCodes, True) & ")) > 0 )"
                End If

                'Add the search against primary listings only criteria
                If mbol_SearchPrimaryListingsOnly Then lstr_WhereClause &= " AND (Listing_PrimaryListing = 1)"

                'Add the search against organziations only criteria
                If mbol_SearchOrganizationsOnly Then lstr_WhereClause &= " AND (Profile_OrgInd = 1)"

                'Add the search against individuals only criteria
                If mbol_SearchIndividualsOnly Then lstr_WhereClause &= " AND (Profile_OrgInd = 0)"

                'Add the entity id critiera if it exists
                If mint_EntityID > 0 Then lstr_WhereClause &= " AND (Listing_EntityID = " & mint_EntityID.ToString() & ")"
                If mary_Entities.Count > 0 Then lstr_WhereClause &= " AND (Listing_EntityID in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_Entities, False) & "))"

                'Add the City Criteria
                If mary_City.Count > 0 Then
                    lstr_WhereClause &= " AND (ProperCity in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_City, True) & "))"
                End If
                'Add the State critiera as needed
                If mary_State.Count > 0 Then
                    lstr_WhereClause &= " AND (ProperState in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_State, True) & "))"
                End If
                'Add the Zip criteria as needed
                If mary_Zip.Count > 0 Then
                    lstr_WhereClause &= " AND (ProperZip in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_Zip, True) & "))"
                End If
                'Add the Country Criteria
                If mary_Country.Count > 0 Then
                    lstr_WhereClause &= " AND (Profile_Country in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_Country, True) & "))"
                End If

                'Add the Phone criteria as needed
                If mary_Phone.Count > 0 Then
                    lstr_WhereClause &= " AND "
                    lstr_WhereClause &= "("
                    lstr_WhereClause &= "(" & GetSafePhoneSQLFieldName("Profile_WorkPhone") & " in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(ConvertArrayListValuesToSafePhoneNumberValues(mary_Phone), True) & ")) "
                    lstr_WhereClause &= " OR "
                    lstr_WhereClause &= "(" & GetSafePhoneSQLFieldNameWithOutAreaCode("Profile_WorkPhone") & " in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(ConvertArrayListValuesToSafePhoneNumberValues(mary_Phone), True) & ")) "
                    lstr_WhereClause &= " )"
                End If

                'Add the website criteria as needed
                If mary_Website.Count > 0 Then
                    lstr_WhereClause &= " AND (" & GetSafeWebsiteSQLFieldName("Profile_Website") & " in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(ConvertArrayListValuesToSafeWebsiteValues(mary_Website), True) & "))"
                End If
                'Add the Profile Status Criteria
                If mary_ProfileStatus.Count > 0 Then
                    lstr_WhereClause &= " AND (Profile_CustStatus in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_ProfileStatus, True) & "))"
                End If

                'Add the custom criteria if any was specified
                If mstr_CustomCriteria.Trim <> "" Then lstr_WhereClause &= " AND (" & mstr_CustomCriteria.Trim & ")"
                'Add the location search criteria
                If mstr_Distance <> "" And mstr_StartLocationLat <> "" And mstr_StartLocationLong <> "" Then lstr_WhereClause &= " AND (( 3959 * acos( cos( radians(" & CDbl(mstr_StartLocationLat) & ") ) * cos( radians( listing_latitude ) ) * cos( radians(listing_Longitude) - radians(" & CDbl(mstr_StartLocationLong) & ")) + sin(radians(" & CDbl(mstr_StartLocationLat) & ")) * sin( radians(listing_latitude)))) < " & CDbl(mstr_Distance) & ")"

                lstr_WhereClause &= " AND (Profile_Inactive = 0)"

                'Add the valid listing criteria
                If mbol_LimitSearchToValidListingRecords Then lstr_WhereClause &= " AND Listing_Active = 1 AND Listing_Weblisting = 1 AND " & _
                "(Listing_Expires = 0 or (Listing_Expires = 1 And Listing_DateExpires >='" & Date.Today.ToShortDateString() & "') )"

                'Add the Where command to the Where clause
                lstr_WhereClause = " WHERE " & lstr_WhereClause

                'Assemble para 7 - the SQL command to execute
                Dim lstr_Command As String = "Select Listing_ListingID, Profile_ProfileID from Listing_View " & lstr_WhereClause & " Order By Listing_PrimaryListing DESC"
                mstr_SQLToExecute &= vbCrLf & vbCrLf & vbCrLf & lstr_Command

                'Run the query
                lobj_Data.OpenDataReader(lstr_Command, CommandType.Text, Nothing)
                Do While lobj_Data.DataReader.Read()
                    AddFoundResult(CInt(lobj_Data.DataReader.GetInt32(0)), CInt(lobj_Data.DataReader.GetInt32(1)), 0, 0)
                Loop
                lobj_Data.CloseDataReader()
                'Cleanup anything that needs to be cleaned up
                lobj_Data.Dispose()

            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    'CODE FOR THE CATEGORY SEACH
    Private Function GetCategoryKeywordResultsTable() As DataTable
        ' Builds the category query from its select, where and order-by parts, fills a table named
        ' CategoryResultsTableName and, when it has rows, replaces CategoryIDsFound and
        ' SubCategoryIDsFound with the IDs in those rows. When no row comes back the found lists
        ' keep their earlier contents, including IDs added from standard categories.
        Try
            Dim lstr_Command As String = ""
            Dim ldtb_CategoryLikeResultsTable As New DataTable(CategoryResultsTableName)

            'Assemble para 1 - the SQL Select Clause
            lstr_Command &= GetCategorySelectClause()
            'Assemble para 2 - the Where Clause (includes where detection and search criteria)
            lstr_Command &= " " & GetCategoryWhereClause()
            'Assemble para 3 - the Order By Clause
            lstr_Command &= " " & GetCategoryOrderByClause()

            'Open a data access layer to the data store
            Dim lobj_Data As New WC_Data("")

            ' Logged before the fill runs.
            mstr_SQLToExecute &= vbCrLf & vbCrLf & vbCrLf & lstr_Command
            'Get the data
            lobj_Data.GetDataAdapter(lstr_Command, Nothing, Nothing, CommandType.Text, Nothing).Fill(ldtb_CategoryLikeResultsTable)

            'Cleanup after the data access layer
            lobj_Data.Dispose()

            'If there are result then process them as needed
            If ldtb_CategoryLikeResultsTable.Rows.Count > 0 Then
                'reset to false so that if a person runs two searches back to back it doesn't skip the search because it showed a result from the previous search
                mary_CategoryIDsFound.Clear()
                ' Clearing happens only after a query returned rows; IDs that the
                ' StandardCategoryIDsToSearch setter put in CategoryIDsFound are dropped at this
                ' point.
                mary_SubCategoryIDsFound.Clear()

                ' Each row is one category and sub-category pair from a matching listing row;
                ' repeats collapse in AddFoundResult, and a sub-category ID of zero is not
                ' recorded.
                For Each ldrw_Category As DataRow In ldtb_CategoryLikeResultsTable.Rows
                    Dim lint_CategoryID As Integer = ldrw_Category.Item("ListingCategory_CategoryID")
                    Dim lint_SubCategoryID As Integer = ldrw_Category.Item("ListingSubCategory_SubCategoryID")
                    AddFoundResult(0, 0, lint_CategoryID, lint_SubCategoryID)
                Next
            End If

            'Return the result set
            Return ldtb_CategoryLikeResultsTable
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' No DISTINCT, so the view returns one row per matching listing row and the same pair can
    ''' appear many times in the result table.
    ''' </summary>
    Public Function GetCategorySelectClause() As String
        Try
            Return "SELECT ListingCategory_CategoryID, ListingSubCategory_SubCategoryID FROM Listing_View"
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Builds the category where clause: the smart keyword expression unless ShowAllCategories is
    ''' on, then the shared filter chain including NewMemberSearch, ending with the inactive-profile
    ''' and listing-validity tests. Every filter after the first is joined with AND, so each one
    ''' narrows the result.
    ''' </summary>
    Private Function GetCategoryWhereClause() As String
        Dim lstr_WhereClause As String = ""
        Try
            'Add the keywords to search if any were specified
            If mbol_ShowAllCategories = False Then lstr_WhereClause &= GetSmartKeywordSearch()
            ' With no keywords, or with ShowAllCategories on, the clause is still empty here;
            ' (1=1) gives the AND filters something to attach to.
            If lstr_WhereClause.Trim = "" Then lstr_WhereClause = " (1=1) "

            'Determine if only listings wiht a certain category name starting letter need to be returned
            If mstr_CategoryAlphaStartLetter.Trim <> "" Then
                lstr_WhereClause &= " AND (LEFT(ListingCategory_Category, 1) = '" & mstr_CategoryAlphaStartLetter.Trim.Replace("'", "''") & "') "
            End If

            'Add the members only criteria
            If mbol_LimitSearchToMembers Then lstr_WhereClause &= " AND (Profile_Member = 1)"

            If mbol_LimitSearchToCertainAffiliationCodes Then
                If mary_RequiredAffiliationCodes.Count = 0 Then Throw New Exception("When setting LimitSearchToCertainAffiliationCodes you must also then set RequiredAffiliationCodes to determien which affiliation codes to look for.")
                lstr_WhereClause &= " AND ( (Select count(*) From AffPro Where Affpro.ProfileID = Profile_ProfileID And Affpro.AffCode in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_RequiredAffiliationCodes, True) & ")) > 0 )"
            End If

            'Add the search against primary listings only criteria
            If mbol_SearchPrimaryListingsOnly Then lstr_WhereClause &= " AND (Listing_PrimaryListing = 1)"

            'Add the search against organziations only criteria
            If mbol_SearchOrganizationsOnly Then lstr_WhereClause &= " AND (Profile_OrgInd = 1)"

            'Add the search against individuals only criteria
            If mbol_SearchIndividualsOnly Then lstr_WhereClause &= " AND (Profile_OrgInd = 0)"

            'Add the entity id critiera if it exists
            If mint_EntityID > 0 Then lstr_WhereClause &= " AND (Listing_EntityID = " & mint_EntityID.ToString() & ")"
            If mary_Entities.Count > 0 Then lstr_WhereClause &= " AND (Listing_EntityID in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_Entities, False) & "))"

            'Add the City Criteria
            If mary_City.Count > 0 Then
                ' The address lists are compared with ProperCity, ProperState and ProperZip, while
                ' country uses Profile_Country.
                lstr_WhereClause &= " AND (ProperCity in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_City, True) & "))"
            End If
            'Add the State critiera as needed
            If mary_State.Count > 0 Then
                lstr_WhereClause &= " AND (ProperState in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_State, True) & "))"
            End If
            'Add the Zip criteria as needed
            If mary_Zip.Count > 0 Then
                lstr_WhereClause &= " AND (ProperZip in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_Zip, True) & "))"
            End If
            'Add the Country Criteria
            If mary_Country.Count > 0 Then
                lstr_WhereClause &= " AND (Profile_Country in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_Country, True) & "))"
            End If

            'Add the Phone criteria as needed
            If mary_Phone.Count > 0 Then
                lstr_WhereClause &= " AND "
                lstr_WhereClause &= "("
                lstr_WhereClause &= "(" & GetSafePhoneSQLFieldName("Profile_WorkPhone") & " in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(ConvertArrayListValuesToSafePhoneNumberValues(mary_Phone), True) & ")) "
                lstr_WhereClause &= " OR "
                lstr_WhereClause &= "(" & GetSafePhoneSQLFieldNameWithOutAreaCode("Profile_WorkPhone") & " in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(ConvertArrayListValuesToSafePhoneNumberValues(mary_Phone), True) & ")) "
                lstr_WhereClause &= " )"
            End If

            'Add the website criteria as needed
            If mary_Website.Count > 0 Then
                lstr_WhereClause &= " AND (" & GetSafeWebsiteSQLFieldName("Profile_Website") & " in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(ConvertArrayListValuesToSafeWebsiteValues(mary_Website), True) & "))"
            End If
            'Add the Profile Status Criteria
            If mary_ProfileStatus.Count > 0 Then
                lstr_WhereClause &= " AND (Profile_CustStatus in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_ProfileStatus, True) & "))"
            End If

            'Add the custom criteria if any was specified
            If mstr_CustomCriteria.Trim <> "" Then lstr_WhereClause &= " AND (" & mstr_CustomCriteria.Trim & ")"

            'Add the new members only search criteria if it is being performed
            If mbol_NewMemberSearch Then
                ' The look-back window comes from the Dir_NewForDays web preference; zero or a
                ' negative value falls back to 30 days.
                Dim lint_NewForDays As Integer = WC_ApplicationManager.ApplicationInstance.GetWebPreference("Dir_NewForDays", WC_Data.ExpectedType.NumberType)
                If lint_NewForDays <= 0 Then lint_NewForDays = 30
                ' Example: with a 30-day window a member is kept when Member_MemberSince is on or
                ' after the date 30 days before today, written into the SQL with
                ' ToShortDateString.
                Dim ldte_StartDate As Date = Date.Today.AddDays(-1 * lint_NewForDays)
                lstr_WhereClause &= " AND (Member_MemberSince >= '" & ldte_StartDate.ToShortDateString & "')"
            End If

            ' Spherical law of cosines between the start point and each listing's latitude and
            ' longitude in radians, multiplied by the constant and compared with Distance; the
            ' result is in whatever unit that constant implies, so Distance must use the same
            ' unit. A row is kept only when its value is strictly less than Distance.
            If mstr_Distance <> "" And mstr_StartLocationLat <> "" And mstr_StartLocationLong <> "" Then lstr_WhereClause &= " AND (( 3959 * acos( cos( radians(" & CDbl(mstr_StartLocationLat) & ") ) * cos( radians( listing_latitude ) ) * cos( radians(listing_Longitude) - radians(" & CDbl(mstr_StartLocationLong) & ")) + sin(radians(" & CDbl(mstr_StartLocationLat) & ")) * sin( radians(listing_latitude)))) < " & CDbl(mstr_Distance) & ")"

            ' Unconditional, as in every where builder.
            lstr_WhereClause &= " AND (Profile_Inactive = 0)"
            'Add the valid listing criteria
            If mbol_LimitSearchToValidListingRecords Then lstr_WhereClause &= " AND Listing_Active = 1 AND Listing_Weblisting = 1 AND " & _
            "(Listing_Expires = 0 or (Listing_Expires = 1 And Listing_DateExpires >='" & Date.Today.ToShortDateString() & "') )"

            'Add the Where command to the Where clause
            lstr_WhereClause = " WHERE " & lstr_WhereClause

            'Return the where clause
            Return lstr_WhereClause
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' No ORDER BY, so the category rows come back in whatever order the database returns.
    ''' </summary>
    Private Function GetCategoryOrderByClause() As String
        Try
            Return ""
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region

#Region "Name Searching"
    ''' <summary>
    ''' Builds the keyword part of the category where clause. Each non-blank keyword is trimmed, has
    ''' quotes doubled and is uppercased, then becomes one parenthesised group: its own LIKE tests
    ''' from AddSmartCategoryWhereClause plus the tests of any synonym group it triggers. Groups are
    ''' joined with OR and the whole is wrapped once more, so keywords 'pizza' and 'law' give '
    ''' ((&lt;PIZZA&gt;) OR (&lt;LAW&gt; OR &lt;LAW&gt; OR &lt;LEGAL&gt;))'. With no non-blank
    ''' keyword it returns an empty string.
    ''' </summary>
    Private Function GetSmartKeywordSearch() As String
        Try
            Dim lstr_Result As String = ""

            'Perform the search for each keyword
            Dim lint_KeywordCount As Integer = 0
            For Each lstr_CurrentSearchKeyword As String In mary_KeywordsToSearch
                'Escape quotes and normalize the case of the keyword
                lstr_CurrentSearchKeyword = lstr_CurrentSearchKeyword.Trim().Replace("'", "''").ToUpper

                ' The keyword was already trimmed above, so this only skips entries that were
                ' blank from the start; they also do not advance the keyword count.
                If lstr_CurrentSearchKeyword.Trim <> "" Then
                    'Add the logical connector only after the first keyword value
                    If lint_KeywordCount = 0 Then
                        ' The first group opens with a bare parenthesis and later groups with OR,
                        ' so blank entries before the first real keyword do not leave a leading
                        ' OR.
                        lstr_Result = "(" & lstr_Result
                    Else
                        lstr_Result &= " OR ("
                    End If

                    ' A bare CABIN gets a trailing space so it meets the 'CABIN ' prefix tests of
                    ' the lodging and real-estate groups below. The space never reaches the SQL,
                    ' because AddSmartCategoryWhereClause trims its argument; the same trim turns
                    ' 'DO ' into 'DO'.
                    If lstr_CurrentSearchKeyword.ToUpper() = "CABIN" Then lstr_CurrentSearchKeyword &= " "
                    'Add the where clause for the entire word and alone
                    lstr_Result &= AddSmartCategoryWhereClause(lstr_CurrentSearchKeyword)

                    ' Lodging group: a keyword starting with HOTEL, LODG, RESORT, BED, ACCOM or
                    ' MOTEL, or a bare CABIN, also searches all seven lodging terms. These are
                    ' prefix tests, so 'BEDDING' triggers it too.
                    If Left(lstr_CurrentSearchKeyword.ToUpper(), 5) = "HOTEL" Or Left(lstr_CurrentSearchKeyword.ToUpper(), 4) = "LODG" Or Left(lstr_CurrentSearchKeyword.ToUpper(), 6) = "CABIN " Or Left(lstr_CurrentSearchKeyword.ToUpper(), 7) = "CABINS " Or Left(lstr_CurrentSearchKeyword.ToUpper(), 6) = "RESORT" Or Left(lstr_CurrentSearchKeyword.ToUpper(), 3) = "BED" Or Left(lstr_CurrentSearchKeyword.ToUpper(), 5) = "ACCOM" Or Left(lstr_CurrentSearchKeyword.ToUpper(), 5) = "MOTEL" Then
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("HOTEL")
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("MOTEL")
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("LODG")
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("ACCOM")
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("BREAKFAST")
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("CABIN ")
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("RESORT")
                    End If
                    ' Food group: FOOD as a prefix, or an exact match on one of the listed
                    ' spellings of restaurant, DINING or DINE.
                    If Left(lstr_CurrentSearchKeyword.ToUpper(), 4) = "FOOD" Or lstr_CurrentSearchKeyword.ToUpper() = "RESTERANT" Or lstr_CurrentSearchKeyword.ToUpper() = "RESTAURANT" Or lstr_CurrentSearchKeyword.ToUpper() = "RESTARANT" Or lstr_CurrentSearchKeyword.ToUpper() = "RESTURANT" Or lstr_CurrentSearchKeyword.ToUpper() = "DINING" Or lstr_CurrentSearchKeyword.ToUpper() = "DINE" Then
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("RESTAURANT")
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("FOOD")
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("DINING")
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("DINE")
                    End If
                    ' Health group: a keyword starting with DR., or exactly DOCTOR, PHYSICIAN,
                    ' HOSPITAL, HEALTH or DO.; the added DO term is trimmed to 'DO' and matched
                    ' anywhere in the seven columns.
                    If Left(lstr_CurrentSearchKeyword.ToUpper(), 3) = "DR." Or lstr_CurrentSearchKeyword.ToUpper() = "DOCTOR" Or lstr_CurrentSearchKeyword.ToUpper() = "PHYSICIAN" Or lstr_CurrentSearchKeyword.ToUpper() = "HOSPITAL" Or lstr_CurrentSearchKeyword.ToUpper() = "HEALTH" Or lstr_CurrentSearchKeyword.ToUpper() = "DO." Then
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("DOCTOR")
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("PHYSICIAN")
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("DO ")
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("HOSPITAL")
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("HEALTH")
                    End If
                    ' LAW is a prefix test, so keywords such as LAWN or LAWYER also add the LAW
                    ' and LEGAL terms.
                    If lstr_CurrentSearchKeyword.ToUpper() = "LEGAL" Or Left(lstr_CurrentSearchKeyword.ToUpper(), 3) = "LAW" Or lstr_CurrentSearchKeyword.ToUpper() = "COUNSEL" Then
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("LAW")
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("LEGAL")
                    End If
                    ' A three-letter prefix, so any keyword starting with CAR adds the CAR and
                    ' AUTOM terms, and the CAR term itself is a substring match.
                    If Left(lstr_CurrentSearchKeyword.ToUpper(), 3) = "CAR" Or Left(lstr_CurrentSearchKeyword.ToUpper(), 5) = "AUTOM" Then
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("CAR")
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("AUTOM")
                    End If
                    ' Entertainment group; THEATRE and THEATER are both added so either spelling
                    ' in the data is found.
                    If Left(lstr_CurrentSearchKeyword.ToUpper(), 5) = "MOVIE" Or Left(lstr_CurrentSearchKeyword.ToUpper(), 3) = "FUN" Or Left(lstr_CurrentSearchKeyword.ToUpper(), 9) = "ENTERTAIN" Or Left(lstr_CurrentSearchKeyword.ToUpper(), 5) = "THEAT" Then
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("MOVIE")
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("ENTERTAIN")
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("THEATRE")
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("THEATER")
                    End If
                    ' Adds PHOTO as its own term, so a longer keyword such as PHOTOGRAPHER also
                    ' matches rows that contain only the shorter stem.
                    If Left(lstr_CurrentSearchKeyword.ToUpper(), 5) = "PHOTO" Then
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("PHOTO")
                    End If
                    ' Finance group; a keyword starting with MORTGA also triggers the real-estate
                    ' group below, so it draws terms from both.
                    If Left(lstr_CurrentSearchKeyword.ToUpper(), 7) = "ACCOUNT" Or Left(lstr_CurrentSearchKeyword.ToUpper(), 3) = "CPA" Or Left(lstr_CurrentSearchKeyword.ToUpper(), 4) = "BANK" Or Left(lstr_CurrentSearchKeyword.ToUpper(), 6) = "MORTGA" Or Left(lstr_CurrentSearchKeyword.ToUpper(), 5) = "BOOKK" Or Left(lstr_CurrentSearchKeyword.ToUpper(), 4) = "LOAN" Or Left(lstr_CurrentSearchKeyword.ToUpper(), 5) = "SAVIN" Or Left(lstr_CurrentSearchKeyword.ToUpper(), 5) = "FINAN" Then
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("ACCOUNT")
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("CPA")
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("BANK")
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("MORTGAGE")
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("BOOKK")
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("FINAN")
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("LOAN")
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("SAVING")
                    End If
                    ' Real-estate group; besides the prefix tests it fires for ESTATE anywhere in
                    ' the keyword. A keyword may trigger several groups, each adding its terms to
                    ' the same OR group.
                    If Left(lstr_CurrentSearchKeyword.ToUpper(), 11) = "REAL ESTATE" Or Left(lstr_CurrentSearchKeyword.ToUpper(), 4) = "HOME" Or Left(lstr_CurrentSearchKeyword.ToUpper(), 4) = "HOUS" Or Left(lstr_CurrentSearchKeyword.ToUpper(), 5) = "CONDO" Or Left(lstr_CurrentSearchKeyword.ToUpper(), 6) = "CABIN " Or Left(lstr_CurrentSearchKeyword.ToUpper(), 6) = "MORTGA" Or Left(lstr_CurrentSearchKeyword.ToUpper(), 6) = "APARTM" Or Left(lstr_CurrentSearchKeyword.ToUpper(), 8) = "REALATOR" Or InStr(lstr_CurrentSearchKeyword.ToUpper(), "ESTATE") > 0 Then
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("HOME")
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("CONDO")
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("APARTMENT")
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("REAL EST")
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("MORTGAGE")
                        lstr_Result &= " OR " & AddSmartCategoryWhereClause("ESTATE")
                    End If
                    ' Closes the group opened for this keyword.
                    lstr_Result &= ")"
                    lint_KeywordCount = lint_KeywordCount + 1
                End If
            Next

            'Enclose entire search in parathentisis
            If lstr_Result.Trim <> "" Then lstr_Result = " (" & lstr_Result & ")"

            'Return the result
            Return lstr_Result
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Returns an OR chain, without surrounding parentheses, of substring LIKE tests of one term
    ''' against seven columns: category and sub-category names, keywords and descriptions, plus the
    ''' listing keywords. The term is trimmed, uppercased and has quotes doubled here, so callers
    ''' may pass it raw; GetSmartKeywordSearch keeps the chain inside its keyword group.
    ''' </summary>
    Private Function AddSmartCategoryWhereClause(ByVal SmartKeyword As String) As String
        Try
            'Clear the bad characters from the keyword
            Dim lstr_Keyword As String = Replace(SmartKeyword.Trim.ToUpper(), "'", "''")
            'Declare the variable to house the new where clause
            Dim lstr_Result As String

            lstr_Result = " ListingCategory_Category LIKE '%" & lstr_Keyword & "%' " & _
            " OR ListingSubCategory_SubCategory LIKE '%" & lstr_Keyword & "%' " & _
            " OR ListingCategory_Keywords LIKE '%" & lstr_Keyword & "%' " & _
            " OR ListingSubCategory_Keywords LIKE '%" & lstr_Keyword & "%' " & _
            " OR ListingCategory_Descr LIKE '%" & lstr_Keyword & "%' " & _
            " OR ListingSubCategory_Descr LIKE '%" & lstr_Keyword & "%' " & _
            " OR Listing_Keywords LIKE '%" & lstr_Keyword & "%' "

            'Return the where clause
            Return lstr_Result
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region

#Region "Name Searching"
    ''' <summary>
    ''' Runs the name query and returns its table. The first pass calls GetNameWhereClause(True),
    ''' the branch that strips restricted characters from keywords and names and also searches
    ''' listing keywords and descriptions; only when that finds nothing does a second pass call
    ''' GetNameWhereClause(False), which matches the name columns with quotes escaped only. Both
    ''' passes fill the same table, and hits replace ListingIDsFound and set HasNameResults.
    ''' </summary>
    Private Function GetNameKeywordResultsTable(Optional ByVal ConnectionString As String = "") As DataTable
        Dim ldtb_NameLikeResultsTable As New DataTable(NameResultsTableName)
        Try
            Dim lstr_Command As String = ""

            'Assemble para 1 - the SQL Select Clause
            lstr_Command &= GetNameSelectClause()
            'Assemble para 2 - the Where Clause (includes where detection and search criteria)
            lstr_Command &= " " & GetNameWhereClause(True)       'True means do a hard search of the names table
            'Assemble para 3 - the Order By Clause
            lstr_Command &= " " & GetNameOrderByClause()
            'Open a data access layer to the data store
            Dim lobj_Data As New WC_Data(ConnectionString)

            ' Each pass is logged separately, so two commands appear in SQLToExecute when the
            ' fallback runs.
            mstr_SQLToExecute &= vbCrLf & vbCrLf & vbCrLf & lstr_Command
            'Get the data
            lobj_Data.GetDataAdapter(lstr_Command, Nothing, Nothing, CommandType.Text, Nothing).Fill(ldtb_NameLikeResultsTable)
            'If no results found on the first search then run a soft search
            If ldtb_NameLikeResultsTable.Rows.Count = 0 Then
                'Assemble para 1 - the SQL Select Clause
                lstr_Command = ""
                ' The fallback fills the same DataTable, which is still empty because the first
                ' pass returned no rows.
                lstr_Command &= GetNameSelectClause()
                'Assemble para 2 - the Where Clause (includes where detection and search criteria)
                lstr_Command &= " " & GetNameWhereClause(False)      'False means do a soft search of the names table
                'Assemble para 3 - the Order By Clause
                lstr_Command &= " " & GetNameOrderByClause()
                mstr_SQLToExecute &= vbCrLf & vbCrLf & vbCrLf & lstr_Command
                'Get the data
                lobj_Data.GetDataAdapter(lstr_Command, Nothing, Nothing, CommandType.Text, Nothing).Fill(ldtb_NameLikeResultsTable)
            End If

            'Cleanup any open resources
            lobj_Data.Dispose()

            'If there are result then process them as needed
            If ldtb_NameLikeResultsTable.Rows.Count > 0 Then
                ' Set only when rows were found; otherwise the flag is reset to False below, so it
                ' always describes the latest name query.
                mbol_HasNameResults = True

                'refresh the listing name array
                mary_ListingIDsFound.Clear()

                ' ListingIDsFound was cleared just before this loop but ProfileIDsFound was not,
                ' so with Limit1ResultPerProfile a profile found by an earlier search blocks its
                ' listings here.
                For Each ldrw_Listing As DataRow In ldtb_NameLikeResultsTable.Rows
                    Dim lint_ListingID As Integer = CInt(ldrw_Listing.Item("Listing_ListingID"))
                    Dim lint_ProfileID As Integer = CInt(ldrw_Listing.Item("Profile_ProfileId"))
                    AddFoundResult(lint_ListingID, lint_ProfileID, 0, 0)
                Next
            Else
                mbol_HasNameResults = False
            End If
        Catch ex As Exception
            Throw ex
        End Try
        ' Returned even when empty, so KeywordSearch adds a name table whenever SearchAgainstNames
        ' is on.
        Return ldtb_NameLikeResultsTable
    End Function
    Private Function GetNameSelectClause() As String
        Try
            ' Same columns as the ID searches: listing ID and profile ID for each matching view
            ' row.
            Return "SELECT Listing_ListingID, Profile_ProfileID FROM Listing_View"
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Builds the name where clause. Each non-blank keyword adds one OR alternative: with
    ''' SoftSearch False it tests Profile_ReportName and ProperDisplayName; with SoftSearch True it
    ''' removes restricted URL characters from the keyword and from those columns and also tests
    ''' Listing_Keywords, Listing_ShortDescr and Listing_Descr. The shared filters follow, including
    ''' NewMemberSearch and the distance test.
    ''' </summary>
    Private Function GetNameWhereClause(ByVal SoftSearch As Boolean) As String
        Dim lstr_WhereClause As String = ""
        Try
            'Create section to search against the names and businesses
            Dim lstr_NameSearch As String = ""
            Dim lstr_Operator As String = ""
            'perform business name seach for each attribute
            For Each lstr_CurrentSearchKeyword As String In mary_KeywordsToSearch
                If lstr_CurrentSearchKeyword.Trim <> "" Then
                    ' Unlike the category and affiliation builders, keywords are neither trimmed
                    ' nor uppercased here; only quotes are doubled.
                    Dim lstr_TempSearchKeyword As String = lstr_CurrentSearchKeyword.Replace("'", "''")
                    If SoftSearch Then
                        ' Cleaning runs after the quotes were doubled, so if a quote is among the
                        ' restricted characters both copies are removed.
                        lstr_TempSearchKeyword = ClearRestrictedCharactersFromFieldValue(lstr_TempSearchKeyword)
                    End If
                    ' The operator is empty only while nothing has been added, so the first
                    ' alternative needs no leading OR.
                    If lstr_NameSearch = "" Then
                        lstr_Operator = ""
                    Else
                        lstr_Operator = " OR "
                    End If
                    If SoftSearch = False Then
                        lstr_NameSearch &= lstr_Operator & " (Profile_ReportName LIKE '%" & lstr_TempSearchKeyword & "%' OR ProperDisplayName LIKE '%" & lstr_TempSearchKeyword & "%') "
                        ' The main-contact test is joined with its own OR among the same keyword's
                        ' alternatives, so it widens rather than narrows the match.
                        If mbol_SearchAgainstMainContactNames Then
                            lstr_NameSearch &= " OR (MC_ReportName LIKE '%" & lstr_TempSearchKeyword & "%') "
                        End If
                    Else
                        lstr_NameSearch &= lstr_Operator & " (" & ClearRestrictedCharactersFromFieldName("Profile_ReportName") & " LIKE '%" & lstr_TempSearchKeyword & "%' OR " & ClearRestrictedCharactersFromFieldName("ProperDisplayName") & " LIKE '%" & lstr_TempSearchKeyword & "%' OR Listing_Keywords LIKE '%" & lstr_TempSearchKeyword & "%' OR Listing_ShortDescr LIKE '%" & lstr_TempSearchKeyword & "%' OR Listing_Descr LIKE '%" & lstr_TempSearchKeyword & "%') "
                        If mbol_SearchAgainstMainContactNames Then
                            lstr_NameSearch &= " OR (" & ClearRestrictedCharactersFromFieldName("MC_ReportName") & " LIKE '%" & lstr_TempSearchKeyword & "%') "
                        End If
                    End If
                    ' The accumulated text is re-wrapped after each keyword, so keywords A and B
                    ' give ' ( ( (A-tests) ) OR (B-tests) ) ' and the whole OR chain stays one
                    ' unit in front of the AND filters.
                    lstr_NameSearch = " ( " & lstr_NameSearch & " ) "
                End If
            Next

            'Make sure the search area is something valid
            'If no area selected perform full search
            If lstr_NameSearch.Trim = "" Then lstr_NameSearch = " (1=1) "

            'Add the name criteria
            lstr_WhereClause &= lstr_NameSearch

            'Add the members only criteria
            If mbol_LimitSearchToMembers Then lstr_WhereClause &= " AND (Profile_Member = 1)"

            If mbol_LimitSearchToCertainAffiliationCodes Then
                If mary_RequiredAffiliationCodes.Count = 0 Then Throw New Exception("When setting LimitSearchToCertainAffiliationCodes you must also then set RequiredAffiliationCodes to determien which affiliation codes to look for.")
                lstr_WhereClause &= " AND ( (Select count(*) From AffPro Where Affpro.ProfileID = Profile_ProfileID And Affpro.AffCode in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_RequiredAffiliationCodes, True) & ")) > 0 )"
            End If

            'Add the search against primary listings only criteria
            If mbol_SearchPrimaryListingsOnly Then lstr_WhereClause &= " AND (Listing_PrimaryListing = 1)"

            'Add the search against organziations only criteria
            If mbol_SearchOrganizationsOnly Then lstr_WhereClause &= " AND (Profile_OrgInd = 1)"

            'Add the search against individuals only criteria
            If mbol_SearchIndividualsOnly Then lstr_WhereClause &= " AND (Profile_OrgInd = 0)"

            'Add the entity id critiera if it exists
            If mint_EntityID > 0 Then lstr_WhereClause &= " AND (Listing_EntityID = " & mint_EntityID.ToString() & ")"
            If mary_Entities.Count > 0 Then lstr_WhereClause &= " AND (Listing_EntityID in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_Entities, False) & "))"

            'Add the City Criteria
            If mary_City.Count > 0 Then
                lstr_WhereClause &= " AND (ProperCity in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_City, True) & "))"
            End If
            'Add the State critiera as needed
            If mary_State.Count > 0 Then
                lstr_WhereClause &= " AND (ProperState in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_State, True) & "))"
            End If
            'Add the Zip criteria as needed
            If mary_Zip.Count > 0 Then
                lstr_WhereClause &= " AND (ProperZip in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_Zip, True) & "))"
            End If
            'Add the Country Criteria
            If mary_Country.Count > 0 Then
                lstr_WhereClause &= " AND (Profile_Country in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_Country, True) & "))"
            End If

            'Add the Phone criteria as needed
            If mary_Phone.Count > 0 Then
                lstr_WhereClause &= " AND "
                lstr_WhereClause &= "("
                lstr_WhereClause &= "(" & GetSafePhoneSQLFieldName("Profile_WorkPhone") & " in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(ConvertArrayListValuesToSafePhoneNumberValues(mary_Phone), True) & ")) "
                lstr_WhereClause &= " OR "
                lstr_WhereClause &= "(" & GetSafePhoneSQLFieldNameWithOutAreaCode("Profile_WorkPhone") & " in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(ConvertArrayListValuesToSafePhoneNumberValues(mary_Phone), True) & ")) "
                lstr_WhereClause &= " )"
            End If

            'Add the website criteria as needed
            If mary_Website.Count > 0 Then
                lstr_WhereClause &= " AND (" & GetSafeWebsiteSQLFieldName("Profile_Website") & " in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(ConvertArrayListValuesToSafeWebsiteValues(mary_Website), True) & "))"
            End If
            'Add the Profile Status Criteria
            If mary_ProfileStatus.Count > 0 Then
                lstr_WhereClause &= " AND (Profile_CustStatus in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_ProfileStatus, True) & "))"
            End If

            'Add the custom criteria if any was specified
            If mstr_CustomCriteria.Trim <> "" Then lstr_WhereClause &= " AND (" & mstr_CustomCriteria.Trim & ")"

            'Add the new members only search criteria if it is being performed
            If mbol_NewMemberSearch Then
                ' Same new-member window as the category clause, read from Dir_NewForDays with 30
                ' days as the fallback for zero or less.
                Dim lint_NewForDays As Integer = WC_ApplicationManager.ApplicationInstance.GetWebPreference("Dir_NewForDays", WC_Data.ExpectedType.NumberType)
                If lint_NewForDays <= 0 Then lint_NewForDays = 30
                Dim ldte_StartDate As Date = Date.Today.AddDays(-1 * lint_NewForDays)
                lstr_WhereClause &= " AND (Member_MemberSince >= '" & ldte_StartDate.ToShortDateString & "')"
            End If

            If mstr_Distance <> "" And mstr_StartLocationLat <> "" And mstr_StartLocationLong <> "" Then lstr_WhereClause &= " AND (( 3959 * acos( cos( radians(" & CDbl(mstr_StartLocationLat) & ") ) * cos( radians( listing_latitude ) ) * cos( radians(listing_Longitude) - radians(" & CDbl(mstr_StartLocationLong) & ")) + sin(radians(" & CDbl(mstr_StartLocationLat) & ")) * sin( radians(listing_latitude)))) < " & CDbl(mstr_Distance) & ")"

            lstr_WhereClause &= " AND (Profile_Inactive = 0)"

            'Add the valid listing criteria
            If mbol_LimitSearchToValidListingRecords Then lstr_WhereClause &= " AND Listing_Active = 1 AND Listing_Weblisting = 1 AND " & _
            "(Listing_Expires = 0 or (Listing_Expires = 1 And Listing_DateExpires >='" & Date.Today.ToShortDateString() & "') )"

            'Add the Where command to the Where clause
            lstr_WhereClause = " WHERE " & lstr_WhereClause

            'Return the where clause
            Return lstr_WhereClause
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Primary listings first; this ordering is what lets Limit1ResultPerProfile keep a profile's
    ''' primary listing from the name query.
    ''' </summary>
    Private Function GetNameOrderByClause() As String
        Dim lstr_Result As String = ""
        Try
            lstr_Result = " Order By Listing_PrimaryListing DESC"

        Catch ex As Exception
            Throw ex
        End Try

        'Return the result
        Return lstr_Result
    End Function

#End Region

#Region "Affiliations Searching"
    ''' <summary>
    ''' Runs the affiliation query: a LIKE search on affiliation code and description first, and
    ''' only when that finds nothing an exact-match search, both filling the same table. Each
    ''' returned profile is recorded through AddFoundResult without a listing, so this query adds to
    ''' ProfileIDsFound but never to ListingIDsFound, and it clears no list first.
    ''' </summary>
    Private Function GetAffiliationKeywordResultsTable() As DataTable
        Try

            Dim lstr_Command As String = ""
            Dim ldtb_AffiliationLikeResultsTable As New DataTable(AffiliationResultsTableName)

            'Assemble para 1 - the SQL Select Clause
            lstr_Command &= GetAffiliationSelectClause()
            'Assemble para 2 - the Where Clause (includes where detection and search criteria)
            lstr_Command &= " " & GetAffiliationWhereClause(False)       'False means do a partial match search of the affiliations
            'Assemble para 3 - the Order By Clause
            lstr_Command &= " " & GetAffiliationOrderByClause()

            'Open a data access layer to the data store
            Dim lobj_Data As New WC_Data("")

            ' Logged before each fill, so the exact-match fallback adds a second command to
            ' SQLToExecute.
            mstr_SQLToExecute &= vbCrLf & vbCrLf & vbCrLf & lstr_Command
            'Get the data
            lobj_Data.GetDataAdapter(lstr_Command, Nothing, Nothing, CommandType.Text, Nothing).Fill(ldtb_AffiliationLikeResultsTable)
            'If no results found on the first search then run a second search
            If ldtb_AffiliationLikeResultsTable.Rows.Count = 0 Then
                'Assemble para 1 - the SQL Select Clause
                lstr_Command = ""
                lstr_Command &= GetAffiliationSelectClause()
                'Assemble para 2 - the Where Clause (includes where detection and search criteria)
                lstr_Command &= " " & GetAffiliationWhereClause(True)      'True means do an exact match search of the affiliations
                'Assemble para 3 - the Order By Clause
                lstr_Command &= " " & GetAffiliationOrderByClause()
                mstr_SQLToExecute &= vbCrLf & vbCrLf & vbCrLf & lstr_Command
                'Get the data
                lobj_Data.GetDataAdapter(lstr_Command, Nothing, Nothing, CommandType.Text, Nothing).Fill(ldtb_AffiliationLikeResultsTable)
            End If
            'Cleanup any data connections
            lobj_Data.Dispose()

            'If there are results and they are to be integrated then begin the process
            If ldtb_AffiliationLikeResultsTable.Rows.Count > 0 Then

                'Flag that affiliation results were found
                mbol_HasAffiliationResults = True

                'Add each profile that was found
                For Each ldrw_Profile As DataRow In ldtb_AffiliationLikeResultsTable.Rows
                    ' Profile IDs only; with no listing passed, AddFoundResult makes no lookup and
                    ' adds no listing.
                    Dim lint_ProfileID As Integer = CInt(ldrw_Profile.Item("Profile_ProfileID"))
                    AddFoundResult(0, lint_ProfileID, 0, 0)
                Next

            End If
            ' Returned even when empty, so KeywordSearch adds an affiliation table whenever
            ' SearchAgainstAffiliations is on.
            Return ldtb_AffiliationLikeResultsTable
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Private Function GetAffiliationSelectClause() As String
        Try
            ' DISTINCT collapses the repeated profile IDs that the join with Listing produces for
            ' profiles with several listings.
            Return "Select Distinct Profile_ProfileID From ProfileAffiliation_View Inner Join Listing on Listing.ProfileID = Profile_ProfileID"
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Builds the affiliation where clause. Keywords are trimmed, uppercased and have quotes
    ''' doubled, then each becomes a test on Affiliation_AffCode or Affiliation_Descr, by equality
    ''' when ExactMatch is True and by substring LIKE otherwise, joined with OR. The shared filters
    ''' follow, plus a requirement that the affiliation is available on the website and has at least
    ''' one AffPro row.
    ''' </summary>
    Private Function GetAffiliationWhereClause(ByVal ExactMatch As Boolean) As String
        Dim lstr_WhereClause As String = ""
        Try
            Dim lint_KeywordCount As Integer = 0
            Dim lstr_CurrentSearchKeyword As String = ""

            'create the standard part of the where clause
            Dim lstr_AffiliationWhereClause As String = ""
            For Each lstr_CurrentObject As Object In mary_KeywordsToSearch
                lstr_CurrentSearchKeyword = CStr(lstr_CurrentObject)
                If lstr_CurrentSearchKeyword.Trim <> "" Then
                    lstr_CurrentSearchKeyword = Replace(lstr_CurrentSearchKeyword.Trim.ToUpper(), "'", "''")
                    If ExactMatch Then
                        ' The first keyword gets no leading OR; the count advances only for
                        ' non-blank keywords, so leading blanks do not shift it.
                        If lint_KeywordCount = 0 Then
                            lstr_AffiliationWhereClause &= " (Affiliation_AffCode = '" & lstr_CurrentSearchKeyword & "' OR Affiliation_Descr = '" & lstr_CurrentSearchKeyword & "')"
                        Else
                            lstr_AffiliationWhereClause &= " OR (Affiliation_AffCode = '" & lstr_CurrentSearchKeyword & "' OR Affiliation_Descr = '" & lstr_CurrentSearchKeyword & "')"
                        End If
                    Else
                        If lint_KeywordCount = 0 Then
                            lstr_AffiliationWhereClause &= " (Affiliation_AffCode LIKE '%" & lstr_CurrentSearchKeyword & "%' OR Affiliation_Descr LIKE '%" & lstr_CurrentSearchKeyword & "%')"
                        Else
                            lstr_AffiliationWhereClause &= " OR (Affiliation_AffCode LIKE '%" & lstr_CurrentSearchKeyword & "%' OR Affiliation_Descr LIKE '%" & lstr_CurrentSearchKeyword & "%')"
                        End If
                    End If
                    lint_KeywordCount = lint_KeywordCount + 1
                End If
            Next
            If lstr_AffiliationWhereClause.Trim = "" Then
                'Setting one equal to one is a way to show all listings.  
                'This is to handle the case where no keyword is given
                lstr_AffiliationWhereClause = " (1=1) "
            End If
            ' Wrapping the OR chain keeps the AND filters below applied to every keyword
            ' alternative.
            lstr_AffiliationWhereClause = " (" & lstr_AffiliationWhereClause & ")"

            'Add the affiliation criteria
            lstr_WhereClause &= lstr_AffiliationWhereClause

            'Add the inactive profile critera
            lstr_WhereClause &= " AND (Profile_Inactive = 0)"

            'Add the members only criteria
            If mbol_LimitSearchToMembers Then lstr_WhereClause &= " AND (Profile_Member = 1)"

            If mbol_LimitSearchToCertainAffiliationCodes Then
                If mary_RequiredAffiliationCodes.Count = 0 Then Throw New Exception("When setting LimitSearchToCertainAffiliationCodes you must also then set RequiredAffiliationCodes to determien which affiliation codes to look for.")
                lstr_WhereClause &= " AND ( (Select count(*) From AffPro Where Affpro.ProfileID = Profile_ProfileID And Affpro.AffCode in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_RequiredAffiliationCodes, True) & ")) > 0 )"
            End If

            'Add the search against primary listings only criteria
            If mbol_SearchPrimaryListingsOnly Then lstr_WhereClause &= " AND (Listing.PrimaryListing = 1)"

            'Add the search against organziations only criteria
            If mbol_SearchOrganizationsOnly Then lstr_WhereClause &= " AND (Profile_OrgInd = 1)"

            'Add the search against individuals only criteria
            If mbol_SearchIndividualsOnly Then lstr_WhereClause &= " AND (Profile_OrgInd = 0)"

            'Add the entity id critiera if it exists
            If mint_EntityID > 0 Then lstr_WhereClause &= " AND (Listing.EntityID = " & mint_EntityID.ToString() & ")"
            If mary_Entities.Count > 0 Then lstr_WhereClause &= " AND (Listing_EntityID in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_Entities, False) & "))"

            'Add the City Criteria
            If mary_City.Count > 0 Then
                lstr_WhereClause &= " AND (ProperCity in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_City, True) & "))"
            End If
            'Add the State critiera as needed
            If mary_State.Count > 0 Then
                lstr_WhereClause &= " AND (ProperState in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_State, True) & "))"
            End If
            'Add the Zip criteria as needed
            If mary_Zip.Count > 0 Then
                lstr_WhereClause &= " AND (ProperZip in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_Zip, True) & "))"
            End If
            'Add the Country Criteria
            If mary_Country.Count > 0 Then
                lstr_WhereClause &= " AND (Profile_Country in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_Country, True) & "))"
            End If

            'Add the Phone criteria as needed
            If mary_Phone.Count > 0 Then
                lstr_WhereClause &= " AND "
                lstr_WhereClause &= "("
                lstr_WhereClause &= "(" & GetSafePhoneSQLFieldName("Profile_WorkPhone") & " in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(ConvertArrayListValuesToSafePhoneNumberValues(mary_Phone), True) & ")) "
                lstr_WhereClause &= " OR "
                lstr_WhereClause &= "(" & GetSafePhoneSQLFieldNameWithOutAreaCode("Profile_WorkPhone") & " in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(ConvertArrayListValuesToSafePhoneNumberValues(mary_Phone), True) & ")) "
                lstr_WhereClause &= " )"
            End If

            'Add the website criteria as needed
            If mary_Website.Count > 0 Then
                lstr_WhereClause &= " AND (" & GetSafeWebsiteSQLFieldName("Profile_Website") & " in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(ConvertArrayListValuesToSafeWebsiteValues(mary_Website), True) & "))"
            End If
            'Add the Profile Status Criteria
            If mary_ProfileStatus.Count > 0 Then
                lstr_WhereClause &= " AND (Profile_CustStatus in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(mary_ProfileStatus, True) & "))"
            End If

            'Add the custom criteria if any was specified
            If mstr_CustomCriteria.Trim <> "" Then lstr_WhereClause &= " AND (" & mstr_CustomCriteria.Trim & ")"

            'Add the new members only search criteria if it is being performed
            If mbol_NewMemberSearch Then
                Dim lint_NewForDays As Integer = WC_ApplicationManager.ApplicationInstance.GetWebPreference("Dir_NewForDays", WC_Data.ExpectedType.NumberType)
                If lint_NewForDays <= 0 Then lint_NewForDays = 30
                Dim ldte_StartDate As Date = Date.Today.AddDays(-1 * lint_NewForDays)
                lstr_WhereClause &= " AND (Member_MemberSince >= '" & ldte_StartDate.ToShortDateString & "')"
            End If

            If mstr_Distance <> "" And mstr_StartLocationLat <> "" And mstr_StartLocationLong <> "" Then lstr_WhereClause &= " AND (( 3959 * acos( cos( radians(" & CDbl(mstr_StartLocationLat) & ") ) * cos( radians( listing_latitude ) ) * cos( radians(listing_Longitude) - radians(" & CDbl(mstr_StartLocationLong) & ")) + sin(radians(" & CDbl(mstr_StartLocationLat) & ")) * sin( radians(listing_latitude)))) < " & CDbl(mstr_Distance) & ")"

            'added so that the searh results only include names associated with active affiliations
            lstr_WhereClause &= " AND (Affiliation_ListIsAvailableOnWebsite = 1) AND (ISNULL((Select Count(AffPro.AffCode) From AffPro Where AffPro.AffCode = Affiliation_AffCode), 0) > 0) "

            lstr_WhereClause &= " AND (Profile_Inactive = 0)"

            'Add the valid listing criteria
            If mbol_LimitSearchToValidListingRecords Then lstr_WhereClause &= " AND Listing_Active = 1 AND Listing_Weblisting = 1 AND " & _
            "(Listing_Expires = 0 or (Listing_Expires = 1 And Listing_DateExpires >='" & Date.Today.ToShortDateString() & "') )"

            'Add the Where command to the Where clause
            lstr_WhereClause = " WHERE " & lstr_WhereClause

            'Return the where clause
            Return lstr_WhereClause
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Private Function GetAffiliationOrderByClause() As String
        Try
            Return ""
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region

#Region "Helper Functions"

    ''' <summary>
    ''' Returns one column from the first row of the WebSettings table, or Nothing when there is no
    ''' current HTTP context or the table has no rows. The table is loaded once and kept in the
    ''' ASP.NET cache under a fixed key with a 30-minute sliding expiration, so it stays cached
    ''' until 30 minutes pass without a read and changes to WebSettings are not seen meanwhile. A
    ''' column name not in the table throws.
    ''' </summary>
    Private Function GetSearchDefaults(ByVal DefaultFieldName As String) As Object
        Try
            Dim ldtb_SearchDefaults As New DataTable("WebSettings")
            Dim lobj_ReturnValue As Object = Nothing

            ' Outside a web request there is no cache to use, so nothing is read and Nothing is
            ' returned.
            If HttpContext.Current IsNot Nothing Then
                If HttpContext.Current.Cache("dtWC_DirectorySearchDefaults") Is Nothing Then
                    Dim lobj_Data As New WC_Data("")
                    lobj_Data.GetDataAdapter("Select * From WebSettings", Nothing, Nothing, CommandType.Text, Nothing).Fill(ldtb_SearchDefaults)
                    HttpContext.Current.Cache.Insert("dtWC_DirectorySearchDefaults", ldtb_SearchDefaults, Nothing, System.Web.Caching.Cache.NoAbsoluteExpiration, TimeSpan.FromMinutes(30))
                    lobj_Data.Dispose()
                    lobj_Data = Nothing
                Else
                    ldtb_SearchDefaults = HttpContext.Current.Cache("dtWC_DirectorySearchDefaults")
                End If

                ' Only the first row is read; WebSettings is used as a single-row table.
                If ldtb_SearchDefaults.Rows.Count > 0 Then lobj_ReturnValue = ldtb_SearchDefaults.Rows(0).Item(DefaultFieldName)
            End If

            Return lobj_ReturnValue
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Returns SQL text, not a value: the column name wrapped in five nested REPLACE calls that
    ''' remove spaces, dashes, parentheses and dots, the same characters GetSafePhoneNumberValue
    ''' removes from search values.
    ''' </summary>
    Public Function GetSafePhoneSQLFieldName(ByVal PhoneSQLFieldName As String) As String
        Dim lstr_Result As String = ""
        Try
            Dim lstr_ReplaceFunctionText As String = PhoneSQLFieldName
            lstr_ReplaceFunctionText = "REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(" & lstr_ReplaceFunctionText & ", ' ', ''), '-', ''), '(', ''), ')', ''), '.', '')"
            lstr_Result = lstr_ReplaceFunctionText
        Catch ex As Exception
            Throw ex
        End Try

        Return lstr_Result
    End Function
    ''' <summary>
    ''' Same cleaning as GetSafePhoneSQLFieldName, then SUBSTRING from position 4 for 7 characters;
    ''' a cleaned '5551234567' yields '1234567', the number without its first three digits. Shorter
    ''' stored numbers give whatever lies from position 4 on.
    ''' </summary>
    Public Function GetSafePhoneSQLFieldNameWithOutAreaCode(ByVal PhoneSQLFieldName As String) As String
        Dim lstr_Result As String = ""
        Try
            Dim lstr_ReplaceFunctionText As String = PhoneSQLFieldName
            lstr_ReplaceFunctionText = "SUBSTRING(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(" & lstr_ReplaceFunctionText & ", ' ', ''), '-', ''), '(', ''), ')', ''), '.', ''), 4, 7)"
            lstr_Result = lstr_ReplaceFunctionText
        Catch ex As Exception
            Throw ex
        End Try

        Return lstr_Result
    End Function
    ''' <summary>
    ''' Removes in .NET the same five characters the SQL expressions remove in the database, so both
    ''' sides of a comparison are in one form; '(555) 123-4567' becomes '5551234567'. Other
    ''' characters, such as a leading plus sign, are kept.
    ''' </summary>
    Public Function GetSafePhoneNumberValue(ByVal PhoneNumberValue As String) As String
        Dim lstr_Result As String = ""
        Try
            Dim lstr_ReplaceFunctionText As String = PhoneNumberValue
            lstr_ReplaceFunctionText = lstr_ReplaceFunctionText.Replace(" ", "").Replace("-", "").Replace(")", "").Replace("(", "").Replace(".", "")
            lstr_Result = lstr_ReplaceFunctionText
        Catch ex As Exception
            Throw ex
        End Try

        Return lstr_Result
    End Function
    ''' <summary>
    ''' Returns a new list of cleaned numbers and leaves the input list unchanged; every element
    ''' must be a String.
    ''' </summary>
    Public Function ConvertArrayListValuesToSafePhoneNumberValues(ByVal PhoneNumbers As ArrayList) As ArrayList
        Dim lary_SafePhoneNumbers As New ArrayList
        Try
            For Each lstr_NonSafePhoneNumber As String In PhoneNumbers
                lary_SafePhoneNumbers.Add(GetSafePhoneNumberValue(lstr_NonSafePhoneNumber))
            Next
        Catch ex As Exception
            Throw ex
        End Try

        Return lary_SafePhoneNumbers
    End Function
    Public Function GetSafeWebsiteSQLFieldName(ByVal WebsiteSQLFieldName As String) As String
        Dim lstr_Result As String = ""
        Try
            Dim lstr_ReplaceFunctionText As String = WebsiteSQLFieldName
            lstr_ReplaceFunctionText = "REPLACE(REPLACE(REPLACE(" & lstr_ReplaceFunctionText & ", 'http://', ''), 'https://', ''), 'www.', '')"
            lstr_Result = lstr_ReplaceFunctionText
        Catch ex As Exception
            Throw ex
        End Try

        Return lstr_Result
    End Function
    Public Function GetSafeWebsiteValue(ByVal WebsiteValue As String) As String
        Dim lstr_Result As String = ""
        Try
            Dim lstr_ReplaceFunctionText As String = WebsiteValue
            lstr_ReplaceFunctionText = lstr_ReplaceFunctionText.ToLower().Trim().Replace("http://", "").Replace("https://", "").Replace("www.", "")
            lstr_Result = lstr_ReplaceFunctionText
        Catch ex As Exception
            Throw ex
        End Try

        Return lstr_Result
    End Function
    ''' <summary>
    ''' Returns a new list of cleaned websites and leaves the input list unchanged.
    ''' </summary>
    Public Function ConvertArrayListValuesToSafeWebsiteValues(ByVal Websites As ArrayList) As ArrayList
        Dim lary_SafeWebsites As New ArrayList
        Try
            For Each lstr_NonSafeWebsite As String In Websites
                lary_SafeWebsites.Add(GetSafeWebsiteValue(lstr_NonSafeWebsite))
            Next
        Catch ex As Exception
            Throw ex
        End Try

        Return lary_SafeWebsites
    End Function
    ''' <summary>
    ''' Returns SQL text that wraps the field in one REPLACE per character from
    ''' WC_URLRewriteManager2.GetRestrictedURLCharacters(False), skipping ';', and finally turns
    ''' double spaces into single ones. Used on the column side of the soft name search so it lines
    ''' up with keywords cleaned by ClearRestrictedCharactersFromFieldValue.
    ''' </summary>
    Public Function ClearRestrictedCharactersFromFieldName(ByVal FieldName As String) As String
        Dim lstr_FieldName As String = FieldName
        Try
            For Each lstr_CurrentCharacter As String In WC_URLRewriteManager2.GetRestrictedURLCharacters(False)
                ' Each pass wraps the previous expression, so with restricted characters a and b
                ' the result is (REPLACE((REPLACE(Field,'a', '')),'b', '')).
                If lstr_CurrentCharacter <> ";" Then lstr_FieldName = "(REPLACE(" & lstr_FieldName & ",'" & lstr_CurrentCharacter & "', ''))"
            Next
            ' One replacement pass, so a run of three spaces becomes two rather than one.
            lstr_FieldName = "(REPLACE(" & lstr_FieldName & ",'  ', ' '))"
        Catch ex As Exception
            Throw ex
        End Try
        Return lstr_FieldName
    End Function
    ''' <summary>
    ''' Removes every restricted character from the value, including ';', which the field-name
    ''' version leaves in the column, then collapses double spaces in one pass.
    ''' </summary>
    Public Function ClearRestrictedCharactersFromFieldValue(ByVal FieldValue As String) As String
        Dim lstr_FieldName As String = FieldValue
        Try
            For Each lstr_CurrentCharacter As String In WC_URLRewriteManager2.GetRestrictedURLCharacters(False)
                lstr_FieldName = lstr_FieldName.Replace(lstr_CurrentCharacter, "")
            Next
            lstr_FieldName = lstr_FieldName.Replace("  ", " ")
        Catch ex As Exception
            Throw ex
        End Try
        Return lstr_FieldName
    End Function

#End Region

#End Region

#Region "Data Class Conversion Functions"
    ''' <summary>
    ''' Converts ListingIDsFound to a List(Of Integer) and asks WC_ListingManager.GetListingList for
    ''' those listings; it reads whatever the found list holds at the moment of the call, so run the
    ''' searches first.
    ''' </summary>
    Public Function GetDirectoryListings() As List(Of WC_Listing)
        Dim lobj_Listing As New WC_ListingManager
        Return lobj_Listing.GetListingList(WC_ListHelper.ConvertArraylistToListOfInteger(ListingIDsFound, True), False)
    End Function

#End Region

#Region "Cache Management Functions"

    ''' <summary>
    ''' Requests cache clearing for pages tied to one profile: for each listing of the profile it
    ''' requests the listing page, then the category page and, when set, the sub-category page, and
    ''' finally the new-members page when Member or MC_Member is set. Each call to
    ''' ClearDirectoryPagesCacheFireAndForget also requests the three shared search URLs, so a
    ''' profile with several listings sends them several times. A profile ID of zero or less does
    ''' nothing.
    ''' </summary>
    Public Sub ClearDirectoryPagesCacheForProfileFireAndForget(ByVal profileID As Integer)
        If profileID > 0 Then
            Dim lobj_Listing As New WC_ListingManager
            Dim llst_ProfileIDs As List(Of Integer) = WC_ListHelper.ConvertIntegerToListOfInteger(profileID)
            Dim llst_ListingIDs As List(Of Integer) = lobj_Listing.GetProfileListingIDs(llst_ProfileIDs)
            For Each lint_ListingID As Integer In llst_ListingIDs
                Dim lobj_ListingToPossiblyClearRecordFor As WC_Listing = lobj_Listing.GetListing(lint_ListingID)
                ' A category page is requested twice when the listing has a sub-category: once
                ' here with sub-category 0 and again below, because the call with a sub-category
                ' also requests its category page.
                ClearDirectoryPagesCacheFireAndForget(lint_ListingID, 0, 0)
                If lobj_ListingToPossiblyClearRecordFor.CategoryID > 0 Then
                    ClearDirectoryPagesCacheFireAndForget(0, lobj_ListingToPossiblyClearRecordFor.CategoryID, 0)
                    If lobj_ListingToPossiblyClearRecordFor.SubCategoryID > 0 Then
                        ClearDirectoryPagesCacheFireAndForget(0, lobj_ListingToPossiblyClearRecordFor.CategoryID, lobj_ListingToPossiblyClearRecordFor.SubCategoryID)
                    End If
                End If
            Next
            Dim lobj_Profile As New WC_ProfileManager
            Dim lobj_CurrentProfile As WC_Profile = lobj_Profile.GetProfileFromProfileID(profileID)
            If lobj_CurrentProfile.Member Or lobj_CurrentProfile.MC_Member Then
                ClearDirectoryPagesNewMembersCache()
            End If
        End If
    End Sub
    ''' <summary>
    ''' List version that gathers distinct category and sub-category pairs first, then requests each
    ''' listing page once and each pair once. Example: listings in (3,7), (3,8) and (4, no
    ''' sub-category) give the pairs (3,7), (3,8) and (4,0); category 3 is requested with each of
    ''' its two pairs, category 4 once. The new-members page is requested once per member profile in
    ''' the list.
    ''' </summary>
    Public Sub ClearDirectoryPagesCacheForProfileListFireAndForget(ByVal profileList As List(Of Integer))
        If profileList.Count > 0 Then
            Dim lobj_Listing As New WC_ListingManager
            Dim llst_ListingIDs As List(Of Integer) = lobj_Listing.GetProfileListingIDs(profileList)
            Dim llst_CategoryAndSubCategoryIDsToClearPagesCacheFor As New List(Of Tuple(Of Integer, Integer))
            For Each lint_ListingID As Integer In llst_ListingIDs
                Dim lobj_ListingToPossiblyClearRecordFor As WC_Listing = lobj_Listing.GetListing(lint_ListingID)
                If lobj_ListingToPossiblyClearRecordFor.CategoryID > 0 Then
                    If lobj_ListingToPossiblyClearRecordFor.SubCategoryID > 0 Then
                        Dim llst_CurrentCategoryAndSubCategoryID As New Tuple(Of Integer, Integer)(lobj_ListingToPossiblyClearRecordFor.CategoryID, lobj_ListingToPossiblyClearRecordFor.SubCategoryID)
                        ' A pair is added only once, compared on both IDs.
                        If Not llst_CategoryAndSubCategoryIDsToClearPagesCacheFor.Exists(Function(x) x.Item1 = llst_CurrentCategoryAndSubCategoryID.Item1 AndAlso x.Item2 = llst_CurrentCategoryAndSubCategoryID.Item2) Then
                            llst_CategoryAndSubCategoryIDsToClearPagesCacheFor.Add(llst_CurrentCategoryAndSubCategoryID)
                        End If
                    End If

                    ' A category-only entry is added only when no entry for that category exists
                    ' yet, because any pair already causes the category page to be requested; a
                    ' listing processed later can still add a pair beside an existing
                    ' category-only entry.
                    If Not llst_CategoryAndSubCategoryIDsToClearPagesCacheFor.Exists(Function(x) x.Item1 = lobj_ListingToPossiblyClearRecordFor.CategoryID) Then
                        Dim llst_CurrentCategoryID As New Tuple(Of Integer, Integer)(lobj_ListingToPossiblyClearRecordFor.CategoryID, 0)
                        llst_CategoryAndSubCategoryIDsToClearPagesCacheFor.Add(llst_CurrentCategoryID)
                    End If
                End If
            Next
            ' One call per listing ID with only listingId set, so these calls skip the category
            ' branch but each still requests the three shared search URLs.
            For Each lint_ListingID As Integer In llst_ListingIDs
                ClearDirectoryPagesCacheFireAndForget(lint_ListingID, 0, 0)
            Next
            For Each llst_CurrentCategoryAndSubCategoryID In llst_CategoryAndSubCategoryIDsToClearPagesCacheFor
                ClearDirectoryPagesCacheFireAndForget(0, llst_CurrentCategoryAndSubCategoryID.Item1, llst_CurrentCategoryAndSubCategoryID.Item2)
            Next
            Dim lobj_Profile As New WC_ProfileManager
            ' Each member profile triggers its own request, so several members send the
            ' new-members URL several times.
            For Each lint_ProfileID In profileList
                Dim lobj_CurrentProfile As WC_Profile = lobj_Profile.GetProfileFromProfileID(lint_ProfileID)
                If lobj_CurrentProfile.Member Or lobj_CurrentProfile.MC_Member Then
                    ClearDirectoryPagesNewMembersCache()
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Requests the search page with ClearDirectoryPageCache=true. Any exception from the request
    ''' call is caught and ignored, so the method reports no failure.
    ''' </summary>
    Public Sub ClearAllDirectoryPagesCacheFireAndForget()
        Dim lstr_SearchBaseURL As String = WC_ApplicationManager.ApplicationInstance.WebRoot & "/search"
        lstr_SearchBaseURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(lstr_SearchBaseURL, "ClearDirectoryPageCache", "true")
        Try
            WC_WebUtilities.GetHTMLFromURLAsWebBrowserClientFireAndForget(lstr_SearchBaseURL)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Requests the listing page, then the sub-category page together with its category page when
    ''' the listing has a sub-category, or the category page alone otherwise. A category ID of zero
    ''' makes the second call request only the shared search URLs.
    ''' </summary>
    Public Sub ClearDirectoryPagesCacheForListingFireAndForget(ByVal listingId As Integer)
        Dim lobj_Listing As New WC_ListingManager
        Dim lobj_ListingToClearPagesCacheFor As WC_Listing = lobj_Listing.GetListing(listingId)
        ClearDirectoryPagesCacheFireAndForget(listingId, 0, 0)
        If lobj_ListingToClearPagesCacheFor.SubCategoryID > 0 Then
            ClearDirectoryPagesCacheFireAndForget(0, lobj_ListingToClearPagesCacheFor.CategoryID, lobj_ListingToClearPagesCacheFor.SubCategoryID)
        Else
            ClearDirectoryPagesCacheFireAndForget(0, lobj_ListingToClearPagesCacheFor.CategoryID, 0)
        End If
    End Sub
    ''' <summary>
    ''' Builds a list of URLs and requests each: the listing's details page with
    ''' ClearListingPageCache, the category page with ClearCategoryPageCache, the sub-category page
    ''' with ClearSubCategoryPageCache when a category is also given, and in every case three
    ''' search-page URLs for the new-members, directions and map caches. A sub-category ID without a
    ''' category ID only serves as the value of those three parameters.
    ''' </summary>
    Public Sub ClearDirectoryPagesCacheFireAndForget(Optional ByVal listingId As Integer = 0, Optional ByVal categoryId As Integer = 0, Optional ByVal subCategoryId As Integer = 0)
        Dim llst_PageURLsToClear As New List(Of String)
        Dim lstr_SearchBaseURL As String = WC_ApplicationManager.ApplicationInstance.WebRoot & "/search"
        Dim lobj_Listing As New WC_ListingManager
        If listingId > 0 Then
            Dim lstr_ListingURL As String = lstr_SearchBaseURL
            Dim lobj_Listing_Record As TeltaTia.WC_Listing = lobj_Listing.GetListing(listingId)
            ' When the listing cannot be loaded or has no ID, the parameter is added to the plain
            ' search URL instead, so a request is still sent.
            If lobj_Listing_Record IsNot Nothing AndAlso lobj_Listing_Record.ListingID > 0 Then
                lstr_ListingURL = lobj_Listing.GetListingDetailsPageURLWithListingId(lobj_Listing_Record.ListingCategory_Category, lobj_Listing_Record.ProperDisplayName, listingId)
            End If
            lstr_ListingURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(lstr_ListingURL, "ClearListingPageCache", listingId.ToString)
            llst_PageURLsToClear.Add(lstr_ListingURL)
        End If
        If categoryId > 0 Then
            Dim lstr_CategoryURL As String = lstr_SearchBaseURL

            Dim lobj_Category As New WC_CategoryManager

            Dim lstr_Category As String = lobj_Category.GetCategoryName(categoryId)
            ' An unknown or blank category name keeps the search URL as the base, as for listings.
            If lstr_Category IsNot Nothing AndAlso lstr_Category.Trim() <> "" Then
                lstr_CategoryURL = lobj_Listing.GetCategoryPageURL(lstr_Category)
            End If
            lstr_CategoryURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(lstr_CategoryURL, "ClearCategoryPageCache", categoryId.ToString)
            llst_PageURLsToClear.Add(lstr_CategoryURL)

            If subCategoryId > 0 Then
                Dim lstr_SubCategoryURL As String = lstr_SearchBaseURL
                Dim lstr_SubCategory As String = lobj_Category.GetSubCategoryName(subCategoryId)
                If lstr_SubCategory IsNot Nothing AndAlso lstr_SubCategory.Trim() <> "" Then
                    ' The sub-category page URL is built from the category name found above, which
                    ' may be blank when that lookup returned nothing.
                    lstr_SubCategoryURL = lobj_Listing.GetSubCategoryPageURL(lstr_Category, lstr_SubCategory)
                End If
                lstr_SubCategoryURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(lstr_SubCategoryURL, "ClearSubCategoryPageCache", subCategoryId.ToString)
                llst_PageURLsToClear.Add(lstr_SubCategoryURL)
            End If
        End If
        ' These three parameters carry subCategoryId as their value, which is 0 unless a
        ' sub-category was passed; ClearDirectoryPagesNewMembersCache and the other single-purpose
        ' methods send True instead.
        Dim lstr_NewMemberURL As String = WC_QueryStringHelper.AppendQueryStringParameterToURL(lstr_SearchBaseURL, "ClearDirectoryNewMembersPageCache", subCategoryId.ToString)
        Dim lstr_DirectionsURL As String = WC_QueryStringHelper.AppendQueryStringParameterToURL(lstr_SearchBaseURL, "ClearDirectoryDirectionsPageCache", subCategoryId.ToString)
        Dim lstr_MapURL As String = WC_QueryStringHelper.AppendQueryStringParameterToURL(lstr_SearchBaseURL, "ClearDirectoryMapPageCache", subCategoryId.ToString)

        llst_PageURLsToClear.Add(lstr_NewMemberURL)
        llst_PageURLsToClear.Add(lstr_DirectionsURL)
        llst_PageURLsToClear.Add(lstr_MapURL)

        ' Each request has its own Try, so an exception on one URL is ignored and the remaining
        ' URLs are still requested.
        For Each lstr_URL As String In llst_PageURLsToClear
            Try
                WC_WebUtilities.GetHTMLFromURLAsWebBrowserClientFireAndForget(lstr_URL)
            Catch ex As Exception

            End Try
        Next
    End Sub
    ''' <summary>
    ''' Requests only the search page with ClearDirectoryNewMembersPageCache=True, ignoring any
    ''' exception.
    ''' </summary>
    Public Sub ClearDirectoryPagesNewMembersCache()
        Dim llst_PageURLsToClear As New List(Of String)
        Dim lstr_NewMembersURL As String = WC_QueryStringHelper.AppendQueryStringParameterToURL(WC_ApplicationManager.ApplicationInstance.WebRoot & "/search", "ClearDirectoryNewMembersPageCache", "True")
        llst_PageURLsToClear.Add(lstr_NewMembersURL)
        For Each lstr_URL As String In llst_PageURLsToClear
            Try
                WC_WebUtilities.GetHTMLFromURLAsWebBrowserClientFireAndForget(lstr_URL)
            Catch ex As Exception

            End Try
        Next
    End Sub
    ''' <summary>
    ''' Same pattern with ClearDirectoryDirectionsPageCache=True.
    ''' </summary>
    Public Sub ClearDirectoryPagesDirectionsCache()
        Dim llst_PageURLsToClear As New List(Of String)
        Dim lstr_NewMembersURL As String = WC_QueryStringHelper.AppendQueryStringParameterToURL(WC_ApplicationManager.ApplicationInstance.WebRoot & "/search", "ClearDirectoryDirectionsPageCache", "True")
        llst_PageURLsToClear.Add(lstr_NewMembersURL)
        For Each lstr_URL As String In llst_PageURLsToClear
            Try
                WC_WebUtilities.GetHTMLFromURLAsWebBrowserClientFireAndForget(lstr_URL)
            Catch ex As Exception

            End Try
        Next
    End Sub
    ''' <summary>
    ''' Same pattern with ClearDirectoryMapPageCache=True.
    ''' </summary>
    Public Sub ClearDirectoryPagesMapCache()
        Dim llst_PageURLsToClear As New List(Of String)
        Dim lstr_NewMembersURL As String = WC_QueryStringHelper.AppendQueryStringParameterToURL(WC_ApplicationManager.ApplicationInstance.WebRoot & "/search", "ClearDirectoryMapPageCache", "True")
        llst_PageURLsToClear.Add(lstr_NewMembersURL)
        For Each lstr_URL As String In llst_PageURLsToClear
            Try
                WC_WebUtilities.GetHTMLFromURLAsWebBrowserClientFireAndForget(lstr_URL)
            Catch ex As Exception

            End Try
        Next
    End Sub

    ''' <summary>
    ''' Same pattern with ClearLocationResultsCache=True; unlike the other clear parameters, this
    ''' one is not sent by ClearDirectoryPagesCacheFireAndForget.
    ''' </summary>
    Public Sub ClearDirecotryLocationResultsCache()
        Dim llst_PageURLsToClear As New List(Of String)
        Dim lstr_LocationResultsURL As String = WC_QueryStringHelper.AppendQueryStringParameterToURL(WC_ApplicationManager.ApplicationInstance.WebRoot & "/search", "ClearLocationResultsCache", "True")
        llst_PageURLsToClear.Add(lstr_LocationResultsURL)
        For Each lstr_URL As String In llst_PageURLsToClear
            Try
                WC_WebUtilities.GetHTMLFromURLAsWebBrowserClientFireAndForget(lstr_URL)
            Catch ex As Exception

            End Try
        Next
    End Sub

#End Region

#End Region


End Class
