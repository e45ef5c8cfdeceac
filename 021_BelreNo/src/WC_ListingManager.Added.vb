' Adds listing storage and the directory search query to WC_ListingManager. GetDirectoryResultsSQL
' turns a WC_DirectorySearch into one SQL text over Listing_View and stores it on the search;
' GetDirectoryResultsListOfListings runs such text and maps each row. Both that query and
' GetListingList apply ValidListingCriteria, so the definition of a showable listing lives in one
' place. The IntegerList and TextList helpers turn the search's ID collections and comma-separated
' text into SQL value lists.
Imports System.Data.SqlClient
Imports WelviNo

Partial Public Class WC_ListingManager

    ''' <summary>
    ''' ListingID is not listed because Insert receives it from InsertObject.
    ''' </summary>
    Private Shared ReadOnly mstr_InsertColumns As String() = {"ProfileID", "CategoryID", "SubCategoryID", "Website", "Email", "Descr", "DateExpires", "Expires", "Keywords", "WebListing", "PrintListing", "PrimaryListing", "Active", "Directions", "Address1", "Address2", "City", "State", "Zip", "ZipExt", "SoldBy", "ChangedBy", "DateCreated", "DateChanged", "ListingPrefix", "Longitude", "Latitude", "DisplayName", "Phone", "Fax", "EntityID", "ListingTypeID", "ShortDescr", "ProductsAndServices", "DetailsListingTypeID"}

    ''' <summary>
    ''' Inserts the listing (inside the given transaction when there is one) and sets its new
    ''' ListingID.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_Listing, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction)
        WC_ManagerDataAccess.StampCreated(obj)
        ' Unlike the other managers, Nothing is passed where they pass Me.
        obj.ListingID = WC_ManagerDataAccess.InsertObject(Nothing, "Listing", obj, mstr_InsertColumns, TransactionConnection, TransactionObject)
    End Sub

    ''' <summary>
    ''' The listings (rows of Listing_View) with these IDs, in the order of the IDs. With
    ''' ActiveWebListingsOnly, only active web listings that have not expired.
    ''' </summary>
    Public Function GetListingList(ByVal ListingIDs As List(Of Integer), ByVal ActiveWebListingsOnly As Boolean) As List(Of WC_Listing)
        Dim lstListings As New List(Of WC_Listing)
        ' A Nothing or empty list returns an empty list without a query, because the IN list would
        ' otherwise have no values.
        If ListingIDs Is Nothing OrElse ListingIDs.Count = 0 Then Return lstListings
        Dim prms As New List(Of SqlParameter)
        ' Distinct keeps a repeated ID from producing a repeated value in the IN list.
        Dim strSQL As String = "SELECT * FROM Listing_View WHERE Listing_ListingID IN (" & WC_ManagerDataAccess.InList(ListingIDs.Distinct, "ID", prms) & ")"
        ' This narrows the result to listings that also meet ValidListingCriteria; IDs failing it
        ' are simply absent from the result.
        If ActiveWebListingsOnly Then strSQL &= " AND " & ValidListingCriteria
        Dim DB As New WC_Data
        Try
            DB.ValidateSQLExpression = False
            DB.OpenDataReader(strSQL, CommandType.Text, prms)
            ' Rows are keyed by ListingID so the result can be rebuilt in the caller's order
            ' rather than the database's order.
            Dim dicListings As New Dictionary(Of Integer, WC_Listing)
            While DB.DataReader.Read
                Dim obj As New WC_Listing
                MapDataReaderToObject(DB.DataReader, obj)
                dicListings(obj.ListingID) = obj
            End While
            DB.CloseDataReader()
            For Each intID As Integer In ListingIDs
                ' For ListingIDs {7, 3, 7, 9} where 9 is not returned, the result is [7, 3]. The
                ' repeated 7 finds the same object already in the list, and a missing ID is
                ' skipped.
                If dicListings.ContainsKey(intID) AndAlso Not lstListings.Contains(dicListings(intID)) Then lstListings.Add(dicListings(intID))
            Next
        Finally
            ' The Finally block disposes DB even when reading or mapping throws.
            DB.Dispose()
        End Try
        Return lstListings
    End Function

    ''' <summary>
    ''' The listings that a directory results query (GetDirectoryResultsSQL) returns.
    ''' </summary>
    Public Shared Function GetDirectoryResultsListOfListings(ByVal DirectoryResultsSQL As String) As List(Of WC_Listing)
        Dim lstListings As New List(Of WC_Listing)
        Dim DB As New WC_Data
        Try
            DB.ValidateSQLExpression = False
            ' The text is run as given, without parameters, so every value in it must already be
            ' written into the text, as GetDirectoryResultsSQL does.
            DB.OpenDataReader(DirectoryResultsSQL, CommandType.Text, Nothing)
            ' Rows are added in the order the query returns them, so the query's ORDER BY and
            ' paging decide the result order.
            While DB.DataReader.Read
                Dim obj As New WC_Listing
                MapDataReaderToObject(DB.DataReader, obj)
                lstListings.Add(obj)
            End While
            DB.CloseDataReader()
        Finally
            DB.Dispose()
        End Try
        Return lstListings
    End Function

    ''' <summary>
    ''' Active web listings that have not expired, of active profiles.
    ''' </summary>
    Private Shared ReadOnly Property ValidListingCriteria As String
        Get
            ' Expires 0 means the listing never expires. Comparing DateExpires with today's date
            ' cast to a date keeps a listing that expires today, and Profile_Inactive excludes
            ' listings of inactive profiles.
            Return "(Listing_Active = 1 AND Listing_WebListing = 1 AND (Listing_Expires = 0 OR (Listing_Expires = 1 AND Listing_DateExpires >= CAST(GETDATE() AS date))) AND Profile_Inactive = 0)"
        End Get
    End Property

    ''' <summary>
    ''' Builds the directory results query of the search and stores it in DirectorySearch.SQL: the
    ''' Listing_View rows of valid listings that match every criterion set (profiles, listings,
    ''' categories, entities, affiliations, places, profile types, keywords, distance, members,
    ''' organisations or individuals), with the vertical's extra columns, one row per profile when
    ''' Limit1ResultPerProfile (its primary listing first), sorted and paged as asked. The query is
    ''' run by the callers as text, so numbers are written as numbers and text through
    ''' WC_Data.GetStringSQLValue, which doubles quotes.
    ''' </summary>
    Public Shared Sub GetDirectoryResultsSQL(ByVal DirectorySearch As WC_DirectorySearch)
        ' Every filter added below is joined to this one with AND, so each one can only narrow the
        ' results.
        Dim lstWhere As New List(Of String) From {ValidListingCriteria}

        ' Each ID collection becomes a filter only when it holds values. IntegerList removes
        ' duplicates, and the values need no quoting because they are integers.
        If DirectorySearch.ProfileIDsToSearch IsNot Nothing AndAlso DirectorySearch.ProfileIDsToSearch.Count > 0 Then lstWhere.Add("Listing_View.Profile_ProfileID IN (" & IntegerList(DirectorySearch.ProfileIDsToSearch) & ")")
        If DirectorySearch.ListingIDsToDisplay IsNot Nothing AndAlso DirectorySearch.ListingIDsToDisplay.Count > 0 Then lstWhere.Add("Listing_View.Listing_ListingID IN (" & IntegerList(DirectorySearch.ListingIDsToDisplay) & ")")
        If DirectorySearch.CategoryIDsToSearch IsNot Nothing AndAlso DirectorySearch.CategoryIDsToSearch.Count > 0 Then lstWhere.Add("Listing_View.Listing_CategoryID IN (" & IntegerList(DirectorySearch.CategoryIDsToSearch) & ")")
        If DirectorySearch.SubCategoryIDsToSearch IsNot Nothing AndAlso DirectorySearch.SubCategoryIDsToSearch.Count > 0 Then lstWhere.Add("Listing_View.Listing_SubCategoryID IN (" & IntegerList(DirectorySearch.SubCategoryIDsToSearch) & ")")
        If DirectorySearch.StandardCategoryIDsToSearch IsNot Nothing AndAlso DirectorySearch.StandardCategoryIDsToSearch.Count > 0 Then lstWhere.Add("Listing_View.ListingCategory_StandardCategoryID IN (" & IntegerList(DirectorySearch.StandardCategoryIDsToSearch) & ")")
        If DirectorySearch.EntityIDsToSearch IsNot Nothing AndAlso DirectorySearch.EntityIDsToSearch.Count > 0 Then lstWhere.Add("Listing_View.Listing_EntityID IN (" & IntegerList(DirectorySearch.EntityIDsToSearch) & ")")
        If DirectorySearch.ProfileTypeFilter IsNot Nothing AndAlso DirectorySearch.ProfileTypeFilter.Count > 0 Then lstWhere.Add("Listing_View.Profile_ProfileTypeId IN (" & IntegerList(DirectorySearch.ProfileTypeFilter) & ")")
        ' A profile qualifies when it has at least one of the given affiliation codes. TextList
        ' returns "" for a list with no real values, so a list like " , " adds no filter.
        If TextList(DirectorySearch.AffiliationsToSearch) <> "" Then lstWhere.Add("EXISTS (SELECT 1 FROM AffPro WHERE AffPro.ProfileID = Listing_View.Profile_ProfileID AND AffPro.AffCode IN (" & TextList(DirectorySearch.AffiliationsToSearch) & "))")
        ' This is the mirror of the previous filter: profiles holding any of these codes are
        ' excluded.
        If TextList(DirectorySearch.AffCodesToFilter) <> "" Then lstWhere.Add("NOT EXISTS (SELECT 1 FROM AffPro WHERE AffPro.ProfileID = Listing_View.Profile_ProfileID AND AffPro.AffCode IN (" & TextList(DirectorySearch.AffCodesToFilter) & "))")
        If TextList(DirectorySearch.CitiesToSearch) <> "" Then lstWhere.Add("Listing_View.ProperCity IN (" & TextList(DirectorySearch.CitiesToSearch) & ")")
        If TextList(DirectorySearch.StatesToSearch) <> "" Then lstWhere.Add("Listing_View.ProperState IN (" & TextList(DirectorySearch.StatesToSearch) & ")")
        If TextList(DirectorySearch.CountriesToSearch) <> "" Then lstWhere.Add("Listing_View.Profile_Country IN (" & TextList(DirectorySearch.CountriesToSearch) & ")")
        ' ZIPsToSearch is a collection, so it is first joined with commas and then passed through
        ' TextList to be trimmed, de-duplicated and quoted.
        If DirectorySearch.ZIPsToSearch IsNot Nothing AndAlso DirectorySearch.ZIPsToSearch.Count > 0 Then lstWhere.Add("Listing_View.ProperZip IN (" & TextList(String.Join(",", DirectorySearch.ZIPsToSearch)) & ")")
        If TextList(DirectorySearch.PhonesToSearch) <> "" Then lstWhere.Add("Listing_View.ProperWorkPhone IN (" & TextList(DirectorySearch.PhonesToSearch) & ")")
        If DirectorySearch.KeywordsToSearch IsNot Nothing AndAlso DirectorySearch.KeywordsToSearch.Trim <> "" Then
            ' Existing LIKE wildcards are escaped so they match literally, and "[" is escaped
            ' first so the brackets added afterwards are not escaped again. For example, "50%_off"
            ' becomes '%50[%][_]off%'.
            Dim strLike As String = WC_Data.GetStringSQLValue("%" & DirectorySearch.KeywordsToSearch.Trim.Replace("[", "[[]").Replace("%", "[%]").Replace("_", "[_]") & "%")
            ' The keyword matches when it appears anywhere in the display name, the listing
            ' keywords or the category name.
            lstWhere.Add("(Listing_View.ProperDisplayName LIKE " & strLike & " OR Listing_View.Listing_Keywords LIKE " & strLike & " OR Listing_View.ListingCategory_Category LIKE " & strLike & ")")
        End If
        ' The member and non-member flags, and likewise the organisation and individual flags
        ' below, filter only when exactly one of the pair is set. Setting both or neither returns
        ' both kinds.
        If DirectorySearch.LimitSearchToMembers AndAlso Not DirectorySearch.LimitSearchToNonMembers Then lstWhere.Add("Listing_View.Profile_Member = 1")
        If DirectorySearch.LimitSearchToNonMembers AndAlso Not DirectorySearch.LimitSearchToMembers Then lstWhere.Add("Listing_View.Profile_Member = 0")
        If DirectorySearch.LimitSearchToOrganizations AndAlso Not DirectorySearch.LimitSearchToIndividuals Then lstWhere.Add("Listing_View.Profile_OrgInd = 1")
        If DirectorySearch.LimitSearchToIndividuals AndAlso Not DirectorySearch.LimitSearchToOrganizations Then lstWhere.Add("Listing_View.Profile_OrgInd = 0")
        If DirectorySearch.LimitSearchToPrimaryListings Then lstWhere.Add("Listing_View.Listing_PrimaryListing = 1")
        ' With DaysToShowNewMembers 30, only members whose MemberSince falls on or after the date
        ' 30 days before today are kept. The date is written as yyyy-MM-dd text.
        If DirectorySearch.NewMemberSearch Then lstWhere.Add("Listing_View.Member_MemberSince >= '" & Date.Today.AddDays(-DirectorySearch.DaysToShowNewMembers).ToString("yyyy-MM-dd") & "'")
        ' The custom text is wrapped in parentheses so any OR inside it cannot combine with the
        ' surrounding AND terms.
        If DirectorySearch.CustomCriteria IsNot Nothing AndAlso DirectorySearch.CustomCriteria.Trim <> "" Then lstWhere.Add("(" & DirectorySearch.CustomCriteria.Trim & ")")

        Dim dblLat, dblLng As Double
        ' The distance filter applies only when Distance is positive and both coordinates parse
        ' with a "." decimal point. A point at exactly 0,0 is treated as having no location.
        Dim bolDistance As Boolean = DirectorySearch.Distance > 0 AndAlso
            Double.TryParse(DirectorySearch.Latitude, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, dblLat) AndAlso
            Double.TryParse(DirectorySearch.Longitude, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, dblLng) AndAlso
            Not (dblLat = 0 AndAlso dblLng = 0)
        If bolDistance Then
            ' InvariantCulture keeps the decimal point a "." whatever the server's culture is, so
            ' the numbers are valid SQL.
            Dim strLat As String = dblLat.ToString(Globalization.CultureInfo.InvariantCulture)
            Dim strLng As String = dblLng.ToString(Globalization.CultureInfo.InvariantCulture)
            ' This is the same spherical law of cosines, using the same 3959-mile radius, as
            ' WC_GeoLocationManager.GetDistanceInMiles.
            Dim strCos As String = "COS(RADIANS(" & strLat & ")) * COS(RADIANS(Listing_View.Listing_Latitude)) * COS(RADIANS(Listing_View.Listing_Longitude) - RADIANS(" & strLng & ")) + SIN(RADIANS(" & strLat & ")) * SIN(RADIANS(Listing_View.Listing_Latitude))"
            ' The same great-circle distance in miles as the directory search's radius filter.
            lstWhere.Add("ISNULL(Listing_View.Listing_Latitude, 0) <> 0 AND 3959 * ACOS(CASE WHEN " & strCos & " > 1 THEN 1 ELSE " & strCos & " END) < " & DirectorySearch.Distance.ToString)
        End If

        Dim lstCTEs As New List(Of String)
        Dim strInnerFields As String = ""
        Dim strOuterFields As String = ""
        Dim strJoins As String = ""
        Dim strVerticalWhere As String = ""
        ' Whatever CTEs, fields, joins and WHERE text the vertical routine leaves in these holders
        ' are built into the query below.
        AppendApartmentAssocationVerticalSqlToDirectoryResultsSql(DirectorySearch, lstCTEs, strInnerFields, strOuterFields, strJoins, strVerticalWhere)

        Dim strOrderBy As String
        ' City sorting takes precedence over name sorting. When neither is asked for, results
        ' follow Listing_RotateOrder.
        If DirectorySearch.SortByCityASC Then
            strOrderBy = "ProperCity, ProperDisplayName"
        ElseIf DirectorySearch.SortByNameASC Then
            strOrderBy = "ProperDisplayName"
        Else
            strOrderBy = "Listing_RotateOrder, ProperDisplayName"
        End If

        ' The number restarts at 1 for each profile, with the primary listing first and then the
        ' lowest ListingID. This is what Limit1ResultPerProfile selects on.
        Dim strInner As String = "SELECT Listing_View.*" & If(strInnerFields.Trim <> "", ", " & strInnerFields, "") &
            ", ROW_NUMBER() OVER (PARTITION BY Listing_View.Profile_ProfileID ORDER BY Listing_View.Listing_PrimaryListing DESC, Listing_View.Listing_ListingID) AS ProfileListingNumber" &
            " FROM Listing_View " & strJoins &
            " WHERE " & String.Join(" AND ", lstWhere) & strVerticalWhere
        ' The CTEs must come before the outer SELECT, so they are placed first behind a single
        ' WITH.
        Dim strSQL As String = If(lstCTEs.Count > 0, "WITH " & String.Join(", ", lstCTEs) & " ", "") &
            "SELECT * FROM (" & strInner & ") AS DirectoryResults"
        ' This keeps each profile's first-numbered listing, which is its primary listing when it
        ' has one.
        If DirectorySearch.Limit1ResultPerProfile Then strSQL &= " WHERE ProfileListingNumber = 1"
        strSQL &= " ORDER BY " & strOrderBy
        If DirectorySearch.ResultsPerPage > 0 Then
            ' With PageNumber 3 and 20 results per page, the query skips 40 rows and fetches 20. A
            ' PageNumber of 0 or less is treated as page 1, and a ResultsPerPage of 0 returns
            ' every row.
            strSQL &= " OFFSET " & (Math.Max(DirectorySearch.PageNumber - 1, 0) * DirectorySearch.ResultsPerPage).ToString & " ROWS FETCH NEXT " & DirectorySearch.ResultsPerPage.ToString & " ROWS ONLY"
        End If
        ' The text is only stored here; callers run it, for example through
        ' GetDirectoryResultsListOfListings.
        DirectorySearch.SQL = strSQL
    End Sub

    Private Shared Function IntegerList(ByVal Values As IEnumerable(Of Integer)) As String
        ' Duplicates are removed, so {4, 4, 9} becomes "4, 9".
        Return String.Join(", ", Values.Distinct.Select(Function(i) i.ToString))
    End Function

    ''' <summary>
    ''' The comma-separated values as quoted SQL text ("" when there are none).
    ''' </summary>
    Private Shared Function TextList(ByVal CommaSeparatedValues As String) As String
        If CommaSeparatedValues Is Nothing Then Return ""
        ' For " a, b,,a ", the values become 'a' and 'b': they are trimmed, blanks are dropped and
        ' duplicates are removed. Callers test for "" to skip the filter entirely.
        Dim lst As List(Of String) = CommaSeparatedValues.Split(","c).Select(Function(s) s.Trim).Where(Function(s) s <> "").Distinct.ToList
        Return String.Join(", ", lst.Select(Function(s) WC_Data.GetStringSQLValue(s)))
    End Function

End Class
