' Looks up listing data for a profile and turns stored settings into directory-search input. The
' two lookups build SQL text, run it through a WC_Data instance that each call creates and
' disposes in a Finally block, and rethrow any failure. The config reader fills a
' WC_DirectorySearch, and a private helper uses such a search to merge listing-expansion SQL into
' query parts that its caller passes by reference, for the apartment-association vertical only.
Imports WelviNo

Partial Public Class WC_ListingManager

#Region "Methods for Whole Listing"

    ''' <summary>
    ''' Returns the ProfileID on the listing row with this ListingID, forcing the scalar result to
    ''' Integer with CInt; a query or conversion failure reaches the caller after disposal.
    ''' </summary>
    Public Shared Function GetProfileIDFromListingID(ByVal ListingID As Integer) As Integer

        Dim ProfileID As Integer = 0

        Dim Query As String = ""
        Dim CallingWC_Data As New WC_Data

        Try
            ' The hint makes SQL Server plan this query with its legacy cardinality estimator.
            Query = "SELECT ProfileID FROM Listing WHERE ListingID = " & _
             ListingID.ToString & " OPTION(USE HINT('FORCE_LEGACY_CARDINALITY_ESTIMATION'))"

            ProfileID = CInt(CallingWC_Data.ExecuteScalarCommand(Query, WC_Data.ExpectedType.NumberType, Nothing, Nothing))

        Catch Ex As Exception
            Throw Ex

        Finally
            CallingWC_Data.Dispose()

        End Try

        Return ProfileID

    End Function


    ''' <summary>
    ''' Collects the profile's listings that are active, flagged for the web, and either
    ''' non-expiring or expiring later than the database server's current time; a ProfileID of zero
    ''' or less returns an empty list without creating a WC_Data.
    ''' </summary>
    Public Shared Function GetActiveListingIDsForProfileID(ByVal ProfileID As Integer) As List(Of Integer)

        Dim ListingIDList As New List(Of Integer)


        If ProfileID > 0 Then

            Dim ListingID As Integer
            Dim CallingWC_Data As New WC_Data

            Try
                ' The expiry test is strict, so a listing whose DateExpires equals getdate()
                ' already counts as expired; DISTINCT keeps each ID once.
                Dim Query As String = "SELECT Distinct ListingID FROM Listing WHERE ProfileID = " & _
                              ProfileID.ToString & " and listing.active=1 and listing.weblisting=1 and " & _
                              "(listing.expires=0 or (listing.expires=1 and listing.dateexpires > getdate())) OPTION(USE HINT('FORCE_LEGACY_CARDINALITY_ESTIMATION'))"

                CallingWC_Data.OpenDataReader(Query, CommandType.Text, Nothing)

                Do While CallingWC_Data.DataReader.Read = True
                    ListingID = CInt(CallingWC_Data.DataReader("ListingID"))
                    ListingIDList.Add(ListingID)
                Loop
                CallingWC_Data.CloseDataReader()

            Catch Ex As Exception
                Throw Ex

            Finally
                CallingWC_Data.Dispose()

            End Try

        End If

        Return ListingIDList

    End Function

#End Region

#Region "Directory Result Methods"


    ''' <summary>
    ''' Builds a WC_DirectorySearch from the DirectorySearchSettings group for this batch and the
    ''' current association's vertical type. Each setting is matched by name against the
    ''' ListingDetailsSettings names, and unmatched names and Nothing entries are skipped. When a
    ''' name repeats, later boolean values overwrite earlier ones, while affiliation values
    ''' accumulate.
    ''' </summary>
    Public Shared Function GetDirectorySearchConfigForListingDetailPage(ByVal settingBatch As String) As WC_DirectorySearch

        If String.IsNullOrWhiteSpace(settingBatch) Then
            settingBatch = ""
        End If

        Dim directorySearchConfigSettings As List(Of WC_ConfigSetting) = (New WC_ConfigSettingManager()).GetConfigSettings(WC_ConfigSetting.SettingGroupEnum.DirectorySearchSettings, settingBatch, "", True, False, WC_AssociationInfoManager.GetAssociationInfoObject().AssociationVerticalTypeId)

        Dim directorySearch As New WC_DirectorySearch()

        For Each setting In directorySearchConfigSettings

            If setting Is Nothing = False Then

                Select Case (setting.SettingName.ToString())
                    Case WC_ConfigSetting.ListingDetailsSettings.LimitSearchToMembers.ToString()
                        directorySearch.LimitSearchToMembers = CType(setting.SettingValue, Boolean)

                    Case WC_ConfigSetting.ListingDetailsSettings.LimitSearchToNonMembers.ToString()
                        directorySearch.LimitSearchToNonMembers = CType(setting.SettingValue, Boolean)

                    Case WC_ConfigSetting.ListingDetailsSettings.LimitSearchToPrimaryListings.ToString()
                        directorySearch.LimitSearchToPrimaryListings = CType(setting.SettingValue, Boolean)

                    Case WC_ConfigSetting.ListingDetailsSettings.LimitSearchToOrganizations.ToString()
                        directorySearch.LimitSearchToOrganizations = CType(setting.SettingValue, Boolean)

                    Case WC_ConfigSetting.ListingDetailsSettings.LimitSearchToIndividuals.ToString()
                        directorySearch.LimitSearchToIndividuals = CType(setting.SettingValue, Boolean)

                    Case WC_ConfigSetting.ListingDetailsSettings.EntityIDsToSearch.ToString()
                        ' An empty value leaves EntityIDsToSearch as it was rather than replacing
                        ' it.
                        If setting.SettingValue <> "" Then
                            directorySearch.EntityIDsToSearch = WC_ListHelper.ConvertCSVToListOfInteger(CType(setting.SettingValue, String))
                        End If

                    Case WC_ConfigSetting.ListingDetailsSettings.AffiliationFilterToUse.ToString()
                        If setting.SettingValue.Trim() <> "" Then
                            ' Values accumulate as a comma list: an existing 'A' plus a setting
                            ' 'B' gives 'A,B', while a blank existing value is replaced by the
                            ' trimmed setting.
                            If directorySearch.AffiliationsToSearch.Trim() <> "" Then
                                directorySearch.AffiliationsToSearch = (directorySearch.AffiliationsToSearch.Trim() + ",") & setting.SettingValue
                            Else
                            directorySearch.AffiliationsToSearch = setting.SettingValue.Trim()
                            End If
                        End If

                    Case WC_ConfigSetting.ListingDetailsSettings.ProfileTypeToSearch.ToString()
                        ' A new list is made on every match, so only the last ProfileTypeToSearch
                        ' setting survives.
                        directorySearch.ProfileTypeFilter = New List(Of Integer)
                        directorySearch.ProfileTypeFilter.AddRange(WC_ListHelper.ConvertCommaSeperatedStringToListOfInteger(setting.SettingValue))

                End Select
            End If

        Next

        Return directorySearch
    End Function

    ''' <summary>
    ''' Merges SQL parts from listing expansions into the caller's directory-results query, but only
    ''' when the search is not Nothing and the vertical is NationalApartmentAssociation; otherwise
    ''' all arguments are left untouched. CTEs are added to the caller's own list, and the four
    ''' ByRef strings are rewritten in place.
    ''' </summary>
    Private Shared Sub AppendApartmentAssocationVerticalSqlToDirectoryResultsSql(DirectorySearch As WC_DirectorySearch, ByVal CTEs As List(Of String), ByRef InnerQueryFields As String, ByRef OuterQueryFields As String, ByRef JoinClause As String, ByRef WhereClause As String)
        If DirectorySearch IsNot Nothing Then
            Dim associationInfo = WC_AssociationInfoManager.GetAssociationInfoObject()

            If associationInfo.AssociationVerticalTypeId = WC_AssociationInfo.VerticalType.NationalApartmentAssociation Then

                Dim ApartmentExpantionInnerQueryFields As New List(Of String)
                Dim ApartmentExpantionOuterQueryFields As New List(Of String)
                Dim ApartmentExpantionJoinClauses As New List(Of String)
                Dim ApartmentExpantionWhereClauses As New List(Of String)

                Dim profileTypeFilter As New List(Of WC_ProfileType.VerticalProfileType)()

                If DirectorySearch.ProfileTypeFilter IsNot Nothing Then
                    ' Each integer is cast directly to VerticalProfileType; a Nothing filter gives
                    ' the factory an empty list.
                    profileTypeFilter.AddRange(DirectorySearch.ProfileTypeFilter.Select(Function(typeInt) CType(CType(typeInt, WC_ProfileType.VerticalProfileType), WC_ProfileType.VerticalProfileType)))
                End If

                Dim listingExpantions = WC_ListingExpantionFactory.GetListingExpansions(CType(associationInfo.AssociationVerticalTypeId, WC_AssociationInfo.VerticalType), profileTypeFilter)

                ' Each expansion builds its parts from the search before they are read, parts are
                ' gathered in the factory's order, and any part left as Nothing is skipped.
                For Each expantion In listingExpantions
                    expantion.GenerateSqlStatementParts(DirectorySearch)

                    If expantion.SqlStatementCTEs IsNot Nothing Then
                        CTEs.AddRange(expantion.SqlStatementCTEs)
                    End If

                    If expantion.SqlStatementInnerQueryFields IsNot Nothing Then
                        ApartmentExpantionInnerQueryFields.AddRange(expantion.SqlStatementInnerQueryFields)
                    End If

                    If expantion.SqlStatementOuterQueryFields IsNot Nothing Then
                        ApartmentExpantionOuterQueryFields.AddRange(expantion.SqlStatementOuterQueryFields)
                    End If

                    If expantion.SqlStatementJoinClauses IsNot Nothing Then
                        ApartmentExpantionJoinClauses.AddRange(expantion.SqlStatementJoinClauses)
                    End If

                    If expantion.SqlStatementWhereClause IsNot Nothing Then
                        ApartmentExpantionWhereClauses.AddRange(expantion.SqlStatementWhereClause)
                    End If

                Next

                ' A comma goes in only when the caller already has fields: 'a.X' plus expansion
                ' fields 'b.Y' and 'c.Z' becomes 'a.X,b.Y,c.Z', while blank input becomes
                ' 'b.Y,c.Z'.
                If (ApartmentExpantionInnerQueryFields.Any()) Then

                    If (String.IsNullOrWhiteSpace(InnerQueryFields) = False) Then
                        InnerQueryFields = InnerQueryFields + ","
                    End If

                    InnerQueryFields = InnerQueryFields + String.Join(",", ApartmentExpantionInnerQueryFields)
                End If

                If (ApartmentExpantionOuterQueryFields.Any()) Then

                    If (String.IsNullOrWhiteSpace(OuterQueryFields) = False) Then
                        OuterQueryFields = OuterQueryFields + ","
                    End If

                    OuterQueryFields = OuterQueryFields + String.Join(",", ApartmentExpantionOuterQueryFields)
                End If

                If (ApartmentExpantionJoinClauses.Any()) Then
                    ' Join and where fragments are joined with single spaces and padded on both
                    ' sides; no AND or OR is inserted between where fragments, so each fragment
                    ' must carry its own connective.
                    JoinClause = JoinClause + " " + String.Join(" ", ApartmentExpantionJoinClauses) + " "
                End If

                If (ApartmentExpantionWhereClauses.Any()) Then
                    WhereClause = WhereClause + " " + String.Join(" ", ApartmentExpantionWhereClauses) + " "
                End If

            End If
        End If
    End Sub

#End Region


End Class
