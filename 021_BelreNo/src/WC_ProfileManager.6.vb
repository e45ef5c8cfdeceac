' Loads profile records from the database into WC_Profile objects by building SQL text, reading it
' through a WC_Data reader, mapping each row with MapDataReaderToObject and then recording the
' mapped values as the object's original values. Most lookups that start from another criterion,
' such as membership, affiliation codes or relations, first run a narrow query for ProfileIDs and
' then pass that ID list to GetProfileList, which does the full column mapping against
' Profile_View. Methods that query directly create their own WC_Data, close the reader after the
' read loop and dispose it in Finally, so no connection is shared between calls. When one of them
' calls GetProfileList, that call opens a second WC_Data while the first is still undisposed.
' Exceptions are rethrown to the caller.
Imports WelviNo
Imports System.Data.SqlClient
Imports System.Data
Imports System.Text

Partial Public Class WC_ProfileManager
    Inherits WC_DataManagerBase

#Region "Methods"

    ''' <summary>
    ''' Prefix search: a row is returned when any one of org name, ASF or report name starts with
    ''' the given text, so "Acme" finds "Acme Corp" in any of those three columns. Each pattern is
    ''' built by appending % and passing the result through GetStringSQLValue. This method uses
    ''' GetFullProfileListMappingFieldList rather than the shorter list used elsewhere. The ByRef
    ''' argument is never reassigned here.
    ''' </summary>
    Public Function GetProfilesByOrgName(ByRef strOrgName As String) As List(Of WC_Profile)
        Dim profileList As New List(Of WC_Profile)

        Dim dataAccess As WC_Data = InitializeDataAccessLayer()
        Try
            Dim strSQL As String

            strSQL = "SELECT " & GetFullProfileListMappingFieldList() & " From Profile_View WHERE Profile_OrgName like " & WC_Data.GetStringSQLValue(strOrgName & "%") & " Or Profile_ASF like " & WC_Data.GetStringSQLValue(strOrgName & "%") & " Or Profile_ReportName like " & WC_Data.GetStringSQLValue(strOrgName & "%")

            ' The reader is closed only when the loop finishes normally; on an exception, only the
            ' Dispose in Finally runs.
            dataAccess.OpenDataReader(strSQL, CommandType.Text, Nothing)
            While dataAccess.DataReader.Read()
                Dim toAddProfile As New WC_Profile
                MapDataReaderToObject(dataAccess.DataReader, toAddProfile)
                ' This is called after mapping, so the values it records are exactly those just
                ' read from the row.
                toAddProfile.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                profileList.Add(toAddProfile)
            End While
            dataAccess.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            dataAccess.Dispose()
        End Try
        Return profileList
    End Function

    ''' <summary>
    ''' When no row is found, this returns a new, unpopulated WC_Profile instead of Nothing, so
    ''' callers cannot detect a miss by testing for Nothing.
    ''' </summary>
    Public Function GetProfileFromProfileID(ProfileID As Integer) As WC_Profile
        Dim foundProfile As New WC_Profile()

        Dim toGetProfileIDs As New List(Of Integer)
        toGetProfileIDs.Add(ProfileID)
        Dim foundProfiles As List(Of WC_Profile) = GetProfileList(toGetProfileIDs, "")

        ' Only the first profile of the result is kept if the query returns several.
        If (foundProfiles.Count > 0) Then
            foundProfile = foundProfiles(0)
        End If

        Return foundProfile
    End Function

    Public Function GetProfiles(ProfileIDs As List(Of Integer)) As List(Of WC_Profile)
        Return GetProfileList(ProfileIDs, "")
    End Function

    ''' <summary>
    ''' This is the central loader that the ID-based methods feed. An empty ID list returns an empty
    ''' list without creating any data access object. An empty ConnectionString uses the default
    ''' data layer; any other value builds a WC_Data on that string.
    ''' </summary>
    Public Function GetProfileList(ByVal ProfileIDs As List(Of Integer), Optional ConnectionString As String = "") As List(Of WC_Profile)
        Dim ProfileList As New List(Of WC_Profile)

        If ProfileIDs.Count > 0 Then

            Dim dataAccess As WC_Data

            If ConnectionString = "" Then
                dataAccess = InitializeDataAccessLayer()
            Else
                dataAccess = New WC_Data(ConnectionString)
            End If

            ' Large ID lists get a longer command timeout of one unit per hundred IDs, clamped to
            ' the range 40 to 150. For example, 2,500 IDs give 25, which is raised to 40; 8,000
            ' give 80; and 20,000 give 200, which is capped at 150. Lists of 1,000 or fewer keep
            ' the data layer's default.
            If ProfileIDs.Count > 1000 Then
                Dim timeoutForLargeCount As Integer = CInt(ProfileIDs.Count / 100)
                timeoutForLargeCount = Math.Min(Math.Max(timeoutForLargeCount, 40), 150)
                dataAccess.SetCommandTimeout(timeoutForLargeCount)
            End If

            Try
                Dim strSQL As String

                If (ProfileIDs.Count > 0) Then
                    strSQL = "Select " & GetProfileListMappingFieldList() & ", "
                    ' IconColor takes the first nonzero flag in the order Blue, Green, Purple,
                    ' Yellow, so a member type with both Blue and Green set yields 'Blue'. When no
                    ' flag is set, or no MemberType row matches (ISNULL turns the NULL into 0),
                    ' the result is an empty string.
                    strSQL += "CASE    WHEN ISNULL(mt.MemberIconBlue, 0) <> 0 THEN 'Blue'    WHEN ISNULL(mt.MemberIconGreen, 0) <> 0 THEN 'Green'    WHEN ISNULL(mt.MemberIconPurple, 0) <> 0 THEN 'Purple'    WHEN ISNULL(mt.MemberIconYellow, 0) <> 0 THEN 'Yellow' ELSE" & vbTab & "'' END AS IconColor"

                    strSQL += " From Profile_View" & vbTab
                    ' The left outer join keeps profiles whose CustStatus has no MemberType row;
                    ' those profiles get an empty IconColor.
                    strSQL += "LEFT OUTER JOIN MemberType mt (NOLOCK) ON Profile_View.Profile_CustStatus = mt.MemberType"

                    strSQL += " Where Profile_ProfileID In (" & WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False) & ")"
                    'As Expected Table: Profile, Please Do Not Use Profile As The Alias For Any Join Table Because Profile Field Mapping Is Predefined In The WC_DatabaseDictionary.
                    dataAccess.OpenDataReader(strSQL, CommandType.Text, Nothing)
                    While dataAccess.DataReader.Read()
                        Dim toAddProfile As New WC_Profile
                        MapDataReaderToObject(dataAccess.DataReader, toAddProfile)
                        toAddProfile.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                        ProfileList.Add(toAddProfile)
                    End While
                    dataAccess.CloseDataReader()
                End If
            Catch ex As Exception
                Throw ex
            Finally
                dataAccess.Dispose()
            End Try
        End If
        Return ProfileList
    End Function

    ''' <summary>
    ''' Returns individual (OrgInd = 0) profiles that are members themselves, or that a member
    ''' profile points to through a primary relation or a main-contact flag. Results are numbered by
    ''' ProfileId so they can be paged, and the total count before paging is returned through
    ''' TotalRowCount.
    ''' </summary>
    Public Function GetMemberIndidiualsOrMainContactOrPrimaryRelationToAMemberLimited(Optional ByVal Skip As Integer = 0, Optional ByVal Take As Integer = 0, Optional ByRef TotalRowCount As Integer = 0) As List(Of WC_Profile)
        Dim sql As New StringBuilder
        sql.Append("With ")
        ' In this CTE the member sits on the ProfileRelations.ProfileID side and the individual on
        ' the RelProfileID side. Only individuals (OrgInd = 0) are collected.
        sql.Append("IndividualsRelatedToMember_cte As (Select IndividualProfile.ProfileId As IndividualProfileId FROM Profile As MemberProfiles")
        sql.Append(" INNER JOIN ProfileRelations On MemberProfiles.ProfileID = ProfileRelations.ProfileID")
        sql.Append(" INNER JOIN RelationType On ProfileRelations.RelationtypeID = RelationType.RelationtypeID")
        sql.Append(" INNER JOIN Profile IndividualProfile On IndividualProfile.ProfileId = ProfileRelations.RelProfileID And IndividualProfile.OrgInd = 0 ")
        sql.Append(" WHERE MemberProfiles.Member = 1 And (Relationtype.PrimaryRelation = 1 Or ProfileRelations.MainContact = 1)), ")

        ' ROW_NUMBER ordered by ProfileId gives each qualifying row a stable 1-based position,
        ' which the paging filter below compares against.
        sql.Append(String.Format(" IndividualProfiles_cte As (Select ROW_NUMBER() OVER (ORDER BY Profile_View.Profile_ProfileId ASC) As RowNum, {0} FROM Profile_View WHERE Profile_OrgInd = 0 And (Profile_Member = 1 Or Profile_ProfileId In (Select IndividualProfileId FROM IndividualsRelatedToMember_cte))), ", GetProfileListMappingFieldList()))
        ' The count is taken over the whole unpaged set, so it reports the full total regardless
        ' of Skip and Take.
        sql.Append(" IndividualProfilesCount_cte As (Select COUNT(*) As TotalRowCount FROM IndividualProfiles_cte) ")

        ' Skip 20 and Take 10 produce RowNum BETWEEN 21 And 30. Skip 20 alone produces RowNum >=
        ' 21, with the second format argument unused. Take 10 alone produces RowNum <= 10, because
        ' with toSkip at 0 the second argument is Take itself. When neither value is positive, no
        ' row filter is added.
        If (Skip > 0 OrElse Take > 0) Then
            Dim toSkip As Integer = Skip
            Dim toFetch As Integer = Math.Max(1, Take)

            Dim limitFilter As String = ""

            If (Skip > 0 AndAlso Take > 0) Then
                limitFilter = "RowNum BETWEEN {0} And {1}"
            ElseIf (Skip > 0) Then
                limitFilter = "RowNum >= {0}"
            ElseIf (Take > 0) Then
                limitFilter = "RowNum <= {1}"
            End If

            ' The comma join against the single-row count CTE attaches the same TotalRowCount to
            ' every returned row.
            sql.Append("Select IndividualProfiles_cte.*, IndividualProfilesCount_cte.TotalRowCount As TotalRowCount FROM IndividualProfiles_cte, IndividualProfilesCount_cte WHERE ")
            sql.AppendFormat(limitFilter, toSkip + 1, If(toSkip <= 0, Take, toSkip + Take))
            sql.Append(" ORDER BY IndividualProfiles_cte.Profile_ProfileId ASC")
        Else
            sql.Append("Select IndividualProfiles_cte.*, IndividualProfilesCount_cte.TotalRowCount As TotalRowCount FROM IndividualProfiles_cte, IndividualProfilesCount_cte ORDER BY IndividualProfiles_cte.Profile_ProfileId ASC")
        End If

        ' The ByRef count is reset before querying, so a page that returns no rows leaves it at 0
        ' even when the unpaged total is larger.
        TotalRowCount = 0

        Dim strSQL As String = sql.ToString()
        Dim foundProfiles As New List(Of WC_Profile)
        ' This method builds WC_Data with an empty string instead of calling
        ' InitializeDataAccessLayer, and turns off ValidateSQLExpression before opening the
        ' reader.
        Dim dataAccess As New WC_Data("")
        Try
            dataAccess.ValidateSQLExpression = False
            dataAccess.OpenDataReader(strSQL, CommandType.Text, Nothing)
            Dim firstRow As Boolean = True
            While dataAccess.DataReader.Read()
                Dim profile As New WC_Profile
                MapDataReaderToObject(dataAccess.DataReader, profile)
                profile.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                foundProfiles.Add(profile)
                ' The count is read from the first row only, because every row carries the same
                ' value.
                If (firstRow) Then
                    TotalRowCount = CInt(WC_Data.GetDataReaderItemValue("TotalRowCount", dataAccess.DataReader).ToString())
                    firstRow = False
                End If
            End While
            dataAccess.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            dataAccess.Dispose()
        End Try
        Return foundProfiles
    End Function

    ''' <summary>
    ''' Finds the profiles on the ProfileRelations.ProfileID side of a main-contact relation whose
    ''' RelProfileID is the given ID. Although the declared return type is Object, the value is
    ''' always a List(Of WC_Profile), so callers must cast it.
    ''' </summary>
    Public Function GetProfileForWhomThisProfileIsMainContact(ProfileId As Integer) As Object
        Dim strSQL As String = String.Format("Select {0} FROM Profile_View INNER JOIN profilerelations On ProfileRelations.ProfileID = Profile_View.Profile_ProfileID WHERE ProfileRelations.MainContact = 1 And ProfileRelations.RelProfileID = {1}", GetProfileListMappingFieldList(), ProfileId)
        Dim foundProfiles As New List(Of WC_Profile)
        Dim dataAccess As New WC_Data("")
        Try
            dataAccess.ValidateSQLExpression = False
            dataAccess.OpenDataReader(strSQL, CommandType.Text, Nothing)
            While dataAccess.DataReader.Read()
                Dim profile As New WC_Profile
                MapDataReaderToObject(dataAccess.DataReader, profile)
                profile.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                foundProfiles.Add(profile)
            End While
            dataAccess.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            dataAccess.Dispose()
        End Try
        Return foundProfiles
    End Function

    ''' <summary>
    ''' This works like the ID-list GetProfileList, but the SQL comes from GetQuickSearchQuery,
    ''' which receives the keyword and the comma-separated IDs. It applies no timeout scaling for
    ''' large lists.
    ''' </summary>
    Public Function GetProfileListForQuickSearch(ByVal ProfileIDs As List(Of Integer), Optional ByVal Keyword As String = "", Optional ConnectionString As String = "") As List(Of WC_Profile)
        Dim ProfileList As New List(Of WC_Profile)

        If ProfileIDs.Count > 0 Then

            Dim dataAccess As WC_Data

            If ConnectionString = "" Then
                dataAccess = InitializeDataAccessLayer()
            Else
                dataAccess = New WC_Data(ConnectionString)
            End If

            Try
                Dim strSQL As String

                If (ProfileIDs.Count > 0) Then
                    strSQL = GetQuickSearchQuery(Keyword, WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False))
                    'As Expected Table: Profile, Please Do Not Use Profile As The Alias For Any Join Table Because Profile Field Mapping Is Predefined In The WC_DatabaseDictionary.
                    dataAccess.OpenDataReader(strSQL, CommandType.Text, Nothing)
                    While dataAccess.DataReader.Read()
                        Dim toAddProfile As New WC_Profile
                        MapDataReaderToObject(dataAccess.DataReader, toAddProfile)
                        toAddProfile.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                        ProfileList.Add(toAddProfile)
                    End While
                    dataAccess.CloseDataReader()
                End If
            Catch ex As Exception
                Throw ex
            Finally
                dataAccess.Dispose()
            End Try
        End If
        Return ProfileList
    End Function

    ''' <summary>
    ''' A blank or whitespace-only email returns an empty list without querying. A Nothing email
    ''' throws at the Trim call. The match is an exact comparison on Profile_Email using the
    ''' untrimmed value.
    ''' </summary>
    Public Function GetProfileList(ByVal email As String, Optional ConnectionString As String = "") As List(Of WC_Profile)
        Dim ProfileList As New List(Of WC_Profile)

        If email.Trim <> "" Then

            Dim dataAccess As WC_Data

            If ConnectionString = "" Then
                dataAccess = InitializeDataAccessLayer()
            Else
                dataAccess = New WC_Data(ConnectionString)
            End If

            Try
                Dim strSQL As String

                If email <> "" Then
                    strSQL = "Select " & GetProfileListMappingFieldList() & " From Profile_View Where Profile_Email = " & WC_Data.GetStringSQLValue(email)
                    'As Expected Table: Profile, Please Do Not Use Profile As The Alias For Any Join Table Because Profile Field Mapping Is Predefined In The WC_DatabaseDictionary.
                    dataAccess.OpenDataReader(strSQL, CommandType.Text, Nothing)
                    While dataAccess.DataReader.Read()
                        Dim toAddProfile As New WC_Profile
                        MapDataReaderToObject(dataAccess.DataReader, toAddProfile)
                        toAddProfile.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                        ProfileList.Add(toAddProfile)
                    End While
                    dataAccess.CloseDataReader()
                End If
            Catch ex As Exception
                Throw ex
            Finally
                dataAccess.Dispose()
            End Try
        End If
        Return ProfileList
    End Function

    ''' <summary>
    ''' This is a convenience wrapper that sends a single-element ID list through the default
    ''' connection.
    ''' </summary>
    Public Function GetProfileList(ByVal ProfileID As Integer) As List(Of WC_Profile)
        Dim ProfileIDs As New List(Of Integer)
        ProfileIDs.Add(ProfileID)

        Return GetProfileList(ProfileIDs, "")
    End Function

    ''' <summary>
    ''' Loads the profiles for the given IDs, then copies the five sort values from each matching
    ''' WC_IDSortCollection onto its profile. If an ID appears more than once in the input, the last
    ''' matching entry's values win. The returned order is whatever the query yields, not the input
    ''' order.
    ''' </summary>
    Public Function GetProfileList(ByVal ProfileIDs As List(Of WC_IDSortCollection)) As List(Of WC_Profile)
        Dim ProfileList As New List(Of WC_Profile)

        Try
            Dim idList As New List(Of Integer)
            For Each OneProfileID As WC_IDSortCollection In ProfileIDs
                idList.Add(OneProfileID.ID)
            Next
            ProfileList = GetProfileList(idList, "")
            For Each OneProfile As WC_Profile In ProfileList
                For Each OneProfileID As WC_IDSortCollection In ProfileIDs
                    If OneProfile.ProfileId = OneProfileID.ID Then
                        OneProfile.ObjectSortValue1 = OneProfileID.SortValue1
                        OneProfile.ObjectSortValue2 = OneProfileID.SortValue2
                        OneProfile.ObjectSortValue3 = OneProfileID.SortValue3
                        OneProfile.ObjectSortValue4 = OneProfileID.SortValue4
                        OneProfile.ObjectSortValue5 = OneProfileID.SortValue5
                    End If
                Next
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return ProfileList
    End Function

    ''' <summary>
    ''' Returns the subset of the given IDs whose profile has BillManually = 1. DISTINCT removes
    ''' duplicates, and NULL IDs are skipped. An empty input returns an empty list without opening a
    ''' connection. The ByRef list is not modified.
    ''' </summary>
    Public Function GetBillManuallyProfileList(ByRef ProfileIDs As List(Of Integer)) As List(Of Integer)
        Dim ProfileList As New List(Of Integer)

        If ProfileIDs.Count > 0 Then

            Dim dataAccess As WC_Data = InitializeDataAccessLayer()
            Try
                Dim strSQL As String

                strSQL = "Select Distinct Profile.ProfileID From Profile With(NOLOCK) Where Profile.BillManually = 1 And Profile.ProfileID In (" & WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False) & ")"
                dataAccess.OpenDataReader(strSQL, CommandType.Text, Nothing)
                While dataAccess.DataReader.Read
                    If Not dataAccess.DataReader.IsDBNull(0) Then ProfileList.Add(dataAccess.DataReader.GetInt32(0))
                End While
                dataAccess.CloseDataReader()
            Catch ex As Exception
                Throw ex
            Finally
                dataAccess.Dispose()
            End Try
        End If
        Return ProfileList
    End Function

    ''' <summary>
    ''' Returns member profiles with no Contact row dated within the last NumberOfDays days, counted
    ''' back from the server's current time. For example, with 30, any contact on or after GetDate()
    ''' minus 30 days excludes the member.
    ''' </summary>
    Public Function GetMemberProfileIDsWithNoContactsInPastXDays(NumberOfDays As Integer) As List(Of Integer)
        Dim ProfileList As New List(Of Integer)

        Dim dataAccess As WC_Data = InitializeDataAccessLayer()
        Try
            Dim strSQL As String

            strSQL = "Select Profile.ProfileID From Profile Where Member = 1 And ProfileID Not In (Select Contact.ProfileID From Contact Where ContactDate >= DateAdd(day, -1 * " & NumberOfDays.ToString() & ", GetDate()))"
            dataAccess.OpenDataReader(strSQL, CommandType.Text, Nothing)
            While dataAccess.DataReader.Read
                ProfileList.Add(dataAccess.DataReader.GetInt32(0))
            End While
            dataAccess.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            dataAccess.Dispose()
        End Try
        Return ProfileList
    End Function


    ''' <summary>
    ''' Runs in two steps: it reads all member IDs, closes that reader, and then loads the full
    ''' profiles through GetProfileList. With more than 1,000 members, that call's timeout scaling
    ''' applies.
    ''' </summary>
    Public Function GetMembers() As List(Of WC_Profile)
        Dim ProfileList As New List(Of WC_Profile)

        Dim dataAccess As WC_Data = InitializeDataAccessLayer()
        Try
            Dim idList As New List(Of Integer)
            Dim strSQL As String

            strSQL = "Select ProfileID From Profile Where Profile.Member = 1 "
            dataAccess.OpenDataReader(strSQL, CommandType.Text, Nothing)
            While dataAccess.DataReader.Read()
                idList.Add(dataAccess.DataReader.GetInt32(0))
            End While
            dataAccess.CloseDataReader()

            ProfileList = GetProfileList(idList, "")
        Catch ex As Exception
            Throw ex
        Finally
            dataAccess.Dispose()
        End Try
        Return ProfileList
    End Function

    Public Function GetIndidiualsWithAPrimaryRelationToAMember() As List(Of WC_Profile)
        Dim ProfileList As New List(Of WC_Profile)

        Dim dataAccess As WC_Data = InitializeDataAccessLayer()
        Try
            Dim idList As New List(Of Integer)
            Dim strSQL As String

            ' Selects individuals with a non-empty email whose primary-relation org, found on the
            ' RelProfileID side of ProfileRelations, is a member. Profiles with no such relation
            ' are not selected. If several relations qualify, TOP 1 without ORDER BY leaves it to
            ' the server which one is used.
            strSQL = "Select ProfileID From Profile Where Profile.Email <> '' And Profile.OrgInd = 0 And  ISNULL((Select top 1 Profile2.Member From Profile Profile2 Inner Join ProfileRelations On Profile2.ProfileID = ProfileRelations.RelProfileID Inner Join RelationType On ProfileRelations.RelationtypeID = RelationType.RelationtypeID Where ProfileRelations.ProfileID = Profile.ProfileID and Profile2.OrgInd =1 and Relationtype.PrimaryRelation = 1), '') = 1 "
            dataAccess.OpenDataReader(strSQL, CommandType.Text, Nothing)
            While dataAccess.DataReader.Read()
                idList.Add(dataAccess.DataReader.GetInt32(0))
            End While
            dataAccess.CloseDataReader()

            ProfileList = GetProfileList(idList, "")
        Catch ex As Exception
            Throw ex
        Finally
            dataAccess.Dispose()
        End Try
        Return ProfileList
    End Function

    Public Function GetMembersAndTheirPrimaryRelatedProfiles() As List(Of WC_Profile)
        Dim ProfileList As New List(Of WC_Profile)

        Dim dataAccess As WC_Data = InitializeDataAccessLayer()
        Try
            Dim idList As New List(Of Integer)
            Dim orgNamesList As New List(Of WC_NameValueValueValue)
            Dim strSQL As String

            ' The columns are read by position: 0 is ReportName, 1 is ProfileID, 2 is the member
            ' report name (the profile's own name if it is a member, otherwise that of its primary
            ' org), and 3 is the matching member ProfileID. The WHERE clause keeps members and
            ' individuals whose primary org is a member.
            strSQL = "Select Profile.ReportName, Profile.ProfileID, MemberReportName = CASE WHEN Profile.Member = 1 THEN Profile.ReportName ELSE ISNULL((Select top 1 Profile2.ReportName From Profile Profile2 Inner Join ProfileRelations On Profile2.ProfileID = ProfileRelations.RelProfileID Inner Join RelationType On ProfileRelations.RelationtypeID = RelationType.RelationtypeID Where ProfileRelations.ProfileID = Profile.ProfileID and Profile2.OrgInd =1 and Relationtype.PrimaryRelation = 1), '') END , MemberProfileID = CASE WHEN Profile.Member = 1 THEN Profile.ProfileID ELSE ISNULL((Select top 1 Profile2.ProfileID From Profile Profile2 Inner Join ProfileRelations On Profile2.ProfileID = ProfileRelations.RelProfileID Inner Join RelationType On ProfileRelations.RelationtypeID = RelationType.RelationtypeID Where ProfileRelations.ProfileID = Profile.ProfileID and Profile2.OrgInd =1 and Relationtype.PrimaryRelation = 1), '') END From Profile Where Profile.Member = 1 or ISNULL((Select top 1 Profile2.Member From Profile Profile2 Inner Join ProfileRelations On Profile2.ProfileID = ProfileRelations.RelProfileID Inner Join RelationType On ProfileRelations.RelationtypeID = RelationType.RelationtypeID Where ProfileRelations.ProfileID = Profile.ProfileID and Profile2.OrgInd =1 and Relationtype.PrimaryRelation = 1), '') = 1 "
            dataAccess.OpenDataReader(strSQL, CommandType.Text, Nothing)
            While dataAccess.DataReader.Read()
                idList.Add(dataAccess.DataReader.GetInt32(1))
                orgNamesList.Add(New WC_NameValueValueValue(dataAccess.DataReader.GetString(0), dataAccess.DataReader.GetInt32(1), dataAccess.DataReader.GetString(2), dataAccess.DataReader.GetInt32(3)))
            End While
            dataAccess.CloseDataReader()

            ' Full profiles are loaded separately. For non-members, the member details are then
            ' attached by looking up the row list by ReportName rather than by ID, so when two
            ' profiles share a report name, Find returns the first row with that name.
            ProfileList = GetProfileList(idList, "")
            For Each OneProfile As WC_Profile In ProfileList
                If OneProfile.Member = False Then
                    Dim foundProfile As WC_NameValueValueValue = orgNamesList.Find(Function(x) x.Name = OneProfile.ReportName)
                    If Not foundProfile Is Nothing Then
                        OneProfile.MC_ReportName = CStr(foundProfile.Value2)
                        OneProfile.MC_ProfileID = CInt(foundProfile.Value3)
                    End If
                End If
            Next
        Catch ex As Exception
            Throw ex
        Finally
            dataAccess.Dispose()
        End Try
        Return ProfileList
    End Function

    ''' <summary>
    ''' Like the members version, but covers every profile with Inactive = 0, optionally limited to
    ''' ProfileIDFilter. Each individual gets its primary org's report name, ID and DateChanged. Org
    ''' profiles (OrgInd = 1) keep their MC_ fields untouched. A Nothing filter adds no ID
    ''' condition.
    ''' </summary>
    Public Function GetAllProfilesAndTheirPrimaryRelatedProfiles(Optional ProfileIDFilter As List(Of Integer) = Nothing) As List(Of WC_Profile)
        Dim ProfileList As New List(Of WC_Profile)

        Dim dataAccess As WC_Data = InitializeDataAccessLayer()
        Try
            Dim idList As New List(Of Integer)
            Dim orgNamesList As New List(Of WC_NameValueValueValueValueValue)
            Dim strSQL As String

            Dim profileIDFilterString As String = ""

            If (ProfileIDFilter IsNot Nothing) Then
                profileIDFilterString = " AND Profile.ProfileID in (" & WC_ListHelper.ConvertListOfIntegerToCSV(ProfileIDFilter) & ")"
            End If

            ' The columns are read by position: 0 is ReportName, 1 is ProfileID, 2 and 3 are the
            ' related org's name and ID, 4 is the profile's DateChanged, and 5 is the related
            ' org's DateChanged. For org rows, columns 2, 3 and 5 repeat the profile's own values.
            strSQL = "Select Profile.ReportName, Profile.ProfileID, RelatedOrgReportName = CASE WHEN Profile.OrgInd = 1 THEN Profile.ReportName ELSE ISNULL((Select top 1 Profile2.ReportName From Profile Profile2 Inner Join ProfileRelations On Profile2.ProfileID = ProfileRelations.RelProfileID Inner Join RelationType On ProfileRelations.RelationtypeID = RelationType.RelationtypeID Where ProfileRelations.ProfileID = Profile.ProfileID and Profile2.OrgInd =1 and Relationtype.PrimaryRelation = 1), '') END , RelatedOrgProfileID = CASE WHEN Profile.OrgInd = 1 THEN Profile.ProfileID ELSE ISNULL((Select top 1 Profile2.ProfileID From Profile Profile2 Inner Join ProfileRelations On Profile2.ProfileID = ProfileRelations.RelProfileID Inner Join RelationType On ProfileRelations.RelationtypeID = RelationType.RelationtypeID Where ProfileRelations.ProfileID = Profile.ProfileID and Profile2.OrgInd =1 and Relationtype.PrimaryRelation = 1), '') END, DateChanged, RelatedOrgDateChanged = CASE WHEN Profile.OrgInd = 1 THEN Profile.DateChanged ELSE ISNULL((Select top 1 Profile2.DateChanged From Profile Profile2 Inner Join ProfileRelations On Profile2.ProfileID = ProfileRelations.RelProfileID Inner Join RelationType On ProfileRelations.RelationtypeID = RelationType.RelationtypeID Where ProfileRelations.ProfileID = Profile.ProfileID and Profile2.OrgInd =1 and Relationtype.PrimaryRelation = 1), '') END From Profile Where Inactive = 0 " & profileIDFilterString
            dataAccess.OpenDataReader(strSQL, CommandType.Text, Nothing)
            While dataAccess.DataReader.Read()
                idList.Add(dataAccess.DataReader.GetInt32(1))
                Dim toAdd = New WC_NameValueValueValueValueValue(dataAccess.DataReader.GetString(0), dataAccess.DataReader.GetInt32(1), dataAccess.DataReader.GetString(2), dataAccess.DataReader.GetInt32(3), dataAccess.DataReader.GetDateTime(4), dataAccess.DataReader.GetDateTime(5))

                orgNamesList.Add(toAdd)
            End While
            dataAccess.CloseDataReader()

            ProfileList = GetProfileList(idList, "")
            For Each OneProfile As WC_Profile In ProfileList
                If OneProfile.OrgInd = False Then
                    ' The match is by ReportName, as in the members version, and the first row
                    ' with that name is used.
                    Dim foundProfile As WC_NameValueValueValueValueValue = orgNamesList.Find(Function(x) x.Name = OneProfile.ReportName)
                    If Not foundProfile Is Nothing Then
                        OneProfile.MC_ReportName = CStr(foundProfile.Value2)
                        OneProfile.MC_ProfileID = CInt(foundProfile.Value3)
                        OneProfile.MC_DateChanged = CDate(foundProfile.Value5)
                    End If
                End If
            Next
        Catch ex As Exception
            Throw ex
        Finally
            dataAccess.Dispose()
        End Try
        Return ProfileList
    End Function


    ''' <summary>
    ''' Collects the distinct ProfileIDs linked to any of the given affiliation codes in AffPro,
    ''' then loads them through GetProfileList. An empty code list returns an empty list without a
    ''' query.
    ''' </summary>
    Public Function GetProfilesByAffCode(ByVal AffCodes As List(Of String)) As List(Of WC_Profile)
        Dim ProfileList As New List(Of WC_Profile)

        If (AffCodes.Count > 0) Then
            Dim dataAccess As WC_Data = InitializeDataAccessLayer()
            Try
                Dim idList As New List(Of Integer)
                Dim strSQL As String

                strSQL = "Select Distinct ProfileID From AffPro Where AffCode in (" & WC_ListHelper.ConvertListToCommaSeperatedString(AffCodes, True) & ")"
                dataAccess.OpenDataReader(strSQL, CommandType.Text, Nothing)
                While dataAccess.DataReader.Read()
                    idList.Add(dataAccess.DataReader.GetInt32(0))
                End While
                dataAccess.CloseDataReader()

                ProfileList = GetProfileList(idList, "")
            Catch ex As Exception
                Throw ex
            Finally
                dataAccess.Dispose()
            End Try
        End If
        Return ProfileList
    End Function

    ''' <summary>
    ''' ProfileID is typed Object and compared with 0 through late binding. Only values greater than
    ''' zero run the query; anything else returns an empty list. The value's ToString text is placed
    ''' inside the IN clause, and the distinct affiliation IDs come back sorted ascending.
    ''' </summary>
    Public Function GetProfileAffCodeIDs(ByVal ProfileID As Object) As List(Of Integer)
        Dim affcodeIDList As New List(Of Integer)

        If (ProfileID > 0) Then
            Dim dataAccess As WC_Data = InitializeDataAccessLayer()
            Try
                Dim strSQL As String

                strSQL = "select distinct affid from affpro join affiliation on affpro.AffCode = affiliation.affcode and affpro.ProfileID in (" & ProfileID.ToString() & ") order by affid asc"
                dataAccess.OpenDataReader(strSQL, CommandType.Text, Nothing)
                While dataAccess.DataReader.Read()
                    affcodeIDList.Add(dataAccess.DataReader.GetInt32(0))
                End While
                dataAccess.CloseDataReader()
            Catch ex As Exception
                Throw ex
            Finally
                dataAccess.Dispose()
            End Try
        End If

        Return affcodeIDList
    End Function
#End Region

End Class
