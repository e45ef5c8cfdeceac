' Profile data access for one part of WC_ProfileManager: marking a profile's CGIGoCast video as
' disabled, searching profiles for a selector, testing whether a profile is related to an active
' member, and building lists of related profiles. The selector search is driven by state: callers
' set the ProfileSelector* properties first, then call GetProfileSelectorSearch, which reads them
' to build one WHERE clause. The related-profile methods either query ProfileRelations directly
' into WC_PickList rows, or ask WC_ProfileRelationManager for relation rows and load the full
' profiles through GetProfiles. Each query opens its own WC_Data instance and disposes it in a
' Finally block.
Imports System.Data.SqlClient
Imports WelviNo
Imports BO = WelviNo

Partial Public Class WC_ProfileManager
    Inherits WC_DataManagerBase
    ''' <summary>
    ''' Upserts a CGIGoCast row so that the profile ends up with Disabled = 1. Zero or negative IDs
    ''' are ignored and nothing is executed. When the caller passes a connection and transaction,
    ''' the statement runs on them so it commits or rolls back with the caller's other work.
    ''' </summary>
    Public Sub DisableCGIGoCastVideo(ByVal ProfileID As Integer, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)

        If ProfileID > 0 Then

            Dim wdata As WC_Data = InitializeDataAccessLayer()
            Try
                ' The SQL picks its branch by existence. For ProfileID 42, if a CGIGoCast row for
                ' 42 exists, the subquery yields 42 > 0 and the row is updated. If no row exists,
                ' the subquery yields NULL, the comparison is not true, and the ELSE inserts (42,
                ' 1).
                Dim strSQLCommand As String = "if (select top 1 ProfileId from CGIGoCast WHERE ProfileID = " & ProfileID & ") > 0 UPDATE CGIGoCast SET Disabled = 1 WHERE ProfileId = " & ProfileID & " ELSE INSERT INTO CGIGoCast (ProfileId, Disabled) VALUES (" & ProfileID & ", 1)"
                ' The transaction object is only forwarded together with its connection; with no
                ' connection both are passed as Nothing.
                If (TransactionConnection IsNot Nothing) Then
                    wdata.ExecuteDeleteCommand(strSQLCommand, TransactionConnection, TransactionObject)
                Else
                    wdata.ExecuteDeleteCommand(strSQLCommand, Nothing, Nothing)
                End If

            Catch ex As Exception
                Throw ex
            Finally
                ' Disposal sits in Finally so the data layer is released whether or not the
                ' statement throws.
                wdata.Dispose()
            End Try

        End If

    End Sub
    ''' <summary>
    ''' Free-text keyword for GetProfileSelectorSearch. Its shape picks the match mode: all digits
    ''' means profile ID, a phone-like value means phone fields, "*" means every active profile, and
    ''' anything else means a name match.
    ''' </summary>
    Public Property ProfileSelectorSearchKeyword() As String
        Get
            Return mstr_ProfileSelectorSearchKeyword
        End Get
        Set(ByVal value As String)
            mstr_ProfileSelectorSearchKeyword = Value
        End Set
    End Property
    ''' <summary>
    ''' When greater than zero, limits results to profiles that hold a ProfileRelations row pointing
    ''' at this ID; zero or less disables the filter.
    ''' </summary>
    Public Property ProfileSelectorSearchRelatedProfileID() As Integer
        Get
            Return mint_ProfileSelectorSearchRelatedProfileID
        End Get
        Set(ByVal value As Integer)
            mint_ProfileSelectorSearchRelatedProfileID = Value
        End Set
    End Property
    ''' <summary>
    ''' When True, the search keeps only organization profiles (Profile_OrgInd = 1).
    ''' </summary>
    Public Property ProfileSelectorSearchRestrictToOrganization() As Boolean
        Get
            Return mbol_ProfileSelectorSearchRestrictToOrganization
        End Get
        Set(ByVal value As Boolean)
            mbol_ProfileSelectorSearchRestrictToOrganization = Value
        End Set
    End Property

    ''' <summary>
    ''' When True, the search keeps only profiles with Profile_Inactive = 0.
    ''' </summary>
    Public Property ProfileSelectorSearchRestrictToActive() As Boolean
        Get
            Return mbol_ProfileSelectorSearchRestrictToActive
        End Get
        Set(ByVal value As Boolean)
            mbol_ProfileSelectorSearchRestrictToActive = Value
        End Set
    End Property
    ''' <summary>
    ''' When True, the search keeps only member profiles (Profile_Member = 1).
    ''' </summary>
    Public Property ProfileSelectorSearchRestrictToMember() As Boolean
        Get
            Return mbol_ProfileSelectorSearchRestrictToMember
        End Get
        Set(ByVal value As Boolean)
            mbol_ProfileSelectorSearchRestrictToMember = Value
        End Set
    End Property
    ''' <summary>
    ''' Only consulted when ProfileSelectorSearchRelatedProfileID is set; when True, the relation
    ''' must be of a RelationType marked PrimaryRelation = 1.
    ''' </summary>
    Public Property ProfileSelectorSearchRestrictToPrimaryRelations() As Boolean
        Get
            Return mbol_ProfileSelectorSearchRestrictToPrimaryRelations
        End Get
        Set(ByVal value As Boolean)
            mbol_ProfileSelectorSearchRestrictToPrimaryRelations = Value
        End Set
    End Property
    ''' <summary>
    ''' When True, each search row also carries a computed IndividualRelatedProfileOrgName column.
    ''' </summary>
    Public Property ProfileSelectorSearchIncludeIndividualRelatedProfileOrgName() As Boolean
        Get
            Return mbol_ProfileSelectorSearchIncludeIndividualRelatedProfileOrgName
        End Get
        Set(ByVal value As Boolean)
            mbol_ProfileSelectorSearchIncludeIndividualRelatedProfileOrgName = Value
        End Set
    End Property

    ''' <summary>
    ''' Controls only the name-match branch: Contains puts a leading % before the keyword, and any
    ''' other value matches by prefix.
    ''' </summary>
    Public Property ProfileSelectorKeywordSearchType() As ProfileSelectorKeywordSearchTypeEnum
        Get
            Return mobj_ProfileSelectorKeywordSearchType
        End Get
        Set(ByVal value As ProfileSelectorKeywordSearchTypeEnum)
            mobj_ProfileSelectorKeywordSearchType = Value
        End Set
    End Property
    ''' <summary>
    ''' Builds a WHERE clause from the ProfileSelector* properties, runs one query against
    ''' Profile_View ordered by Profile_ASF, and maps each row into a new WC_Profile. Every
    ''' restriction is appended with " And ", so each depends on the keyword branch having already
    ''' started the clause with " Where ". Errors are rethrown after the data layer is disposed.
    ''' </summary>
    Public Function GetProfileSelectorSearch() As List(Of WelviNo.WC_Profile)
        Dim wdata As WC_Data = InitializeDataAccessLayer()
        Dim objProfiles As New List(Of BO.WC_Profile)
        Try
            Dim strWhere As String = ""
            ' An all-digit keyword is treated as an exact profile ID. For example, "123" becomes "
            ' Where Profile_ProfileID = 123".
            If WC_TextUtilities.IsOnlyNumericCharacters(ProfileSelectorSearchKeyword) = True Then
                strWhere = " Where Profile_ProfileID = " & WC_TextUtilities.RemoveNonNumericCharacters(ProfileSelectorSearchKeyword)
            Else
                Dim objPhone As New WC_PhoneUtilities
                ' A phone-like keyword is matched as a substring of either the work or the home
                ' phone. Both the column expressions and the search value are produced by
                ' WC_PhoneUtilities, so the stored numbers and the keyword are compared in the
                ' same form.
                If objPhone.IsPhoneNumberString(ProfileSelectorSearchKeyword) = True Then
                    Dim strSafeWorkPhoneFieldName As String = objPhone.GetSafePhoneSQLFieldName("Profile_WorkPhone")
                    Dim strSafeHomePhoneFieldName As String = objPhone.GetSafePhoneSQLFieldName("Profile_HomePhone")
                    strWhere = " Where (" & strSafeWorkPhoneFieldName & " Like '%" & objPhone.GetSafePhoneNumberValue(ProfileSelectorSearchKeyword) & "%' Or " & strSafeHomePhoneFieldName & " Like '%" & objPhone.GetSafePhoneNumberValue(ProfileSelectorSearchKeyword) & "%') "
                Else
                    ProfileSelectorSearchKeyword.Replace("'", "''")
                    Dim strSearchPattern As String = ""
                    ' Example: with keyword "Smi" and type Contains, both Profile_ASF and
                    ' Profile_ReportName are tested against '%Smi%'; otherwise they are tested
                    ' against 'Smi%'. Single quotes in the keyword are doubled so it stays inside
                    ' the SQL literal.
                    If (ProfileSelectorKeywordSearchType = ProfileSelectorKeywordSearchTypeEnum.Contains) Then strSearchPattern = "%"
                    strWhere = " Where (Profile_ASF Like '" & strSearchPattern & ProfileSelectorSearchKeyword.Replace("'", "''") & "%' OR Profile_ReportName Like '" & strSearchPattern & ProfileSelectorSearchKeyword.Replace("'", "''") & "%')  "
                End If
            End If
            ' These filters add to whichever keyword condition was chosen, so all conditions must
            ' hold together.
            If ProfileSelectorSearchRestrictToOrganization = True Then
                strWhere = strWhere & " And Profile_OrgInd=1 "
            End If
            If ProfileSelectorSearchRestrictToActive = True Then
                strWhere = strWhere & " And Profile_Inactive=0 "
            End If
            If ProfileSelectorSearchRestrictToMember = True Then
                strWhere = strWhere & " And Profile_Member=1 "
            End If
            ' "*" is checked after the restriction filters and replaces the whole clause, so the
            ' organization and member restrictions are dropped and only the active filter remains.
            ' The related-profile filter below is still appended afterward.
            If ProfileSelectorSearchKeyword = "*" Then
                strWhere = " Where Profile_Inactive=0 "
            End If

            ' Filters to profiles that own a relation whose RelProfileID is the given ID. Because
            ' the primary variant tests RelationType.PrimaryRelation = 1 in its WHERE, relations
            ' with no matching RelationType row are excluded there too.
            If ProfileSelectorSearchRelatedProfileID > 0 Then
                If ProfileSelectorSearchRestrictToPrimaryRelations = True Then
                    strWhere = strWhere & " And Profile_ProfileID in (Select ProfileRelations.ProfileID From ProfileRelations Left Outer Join RelationType On ProfileRelations.RelationTypeID = RelationType.RelationTypeID Where RelationType.PrimaryRelation = 1 And ProfileRelations.RelProfileID = " & ProfileSelectorSearchRelatedProfileID.ToString & ")"
                Else
                    strWhere = strWhere & " And Profile_ProfileID in (Select ProfileRelations.ProfileID From ProfileRelations Where ProfileRelations.RelProfileID = " & ProfileSelectorSearchRelatedProfileID.ToString & ")"
                End If
            End If


            Dim strSQLCommand As String = String.Empty
            ' The extra column falls back in two steps. It first takes the OrgName of a profile
            ' linked through a primary, main-contact relation; if none, the OrgName of any profile
            ' linked through a primary relation; and if none, an empty string.
            If ProfileSelectorSearchIncludeIndividualRelatedProfileOrgName Then
                strSQLCommand = "Select " & Me.GetProfileListMappingFieldList & ", IndividualRelatedProfileOrgName = ISNULL((Select Top 1 Profile.OrgName From Profile Where Profile.ProfileId in (Select ProfileRelations.ProfileID From ProfileRelations Left Outer Join RelationType On ProfileRelations.RelationTypeID = RelationType.RelationTypeID Where RelationType.PrimaryRelation = 1 and ProfileRelations.MainContact = 1 And ProfileRelations.RelProfileID = Profile_View.Profile_ProfileID)),ISNULL((Select Top 1 Profile.OrgName From Profile Where Profile.ProfileId in (Select ProfileRelations.ProfileID From ProfileRelations Left Outer Join RelationType On ProfileRelations.RelationTypeID = RelationType.RelationTypeID Where RelationType.PrimaryRelation = 1 And ProfileRelations.RelProfileID = Profile_View.Profile_ProfileID)),'')) From Profile_View " & strWhere & " Order By Profile_ASF "
            Else
                strSQLCommand = "Select " & Me.GetProfileListMappingFieldList & " From Profile_View " & strWhere & " Order By Profile_ASF "
            End If
            ' The SELECT list comes from GetProfileListMappingFieldList, and MapDataReaderToObject
            ' fills each WC_Profile from the reader row. Rows keep the Profile_ASF order set in
            ' the query.
            wdata.OpenDataReader(strSQLCommand, CommandType.Text, Nothing)

            While wdata.DataReader.Read()
                Dim objProfile As New BO.WC_Profile
                Me.MapDataReaderToObject(wdata.DataReader, objProfile)
                objProfiles.Add(objProfile)
            End While
            wdata.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            wdata.Dispose()
        End Try
        Return objProfiles
    End Function
    ''' <summary>
    ''' Counts relations where the given profile is the related side, the owning profile is a
    ''' member, and the relation is flagged MainContact. A member counts as active when Inactive = 0
    ''' or its DateInactive is still in the future. Any count above zero returns True. The ID is
    ''' bound as an Int parameter, and exceptions propagate after the Finally disposes the data
    ''' layer.
    ''' </summary>
    Public Function IsProfileRelatedToMemberAsMainContact(ByVal ProfileId As Integer) As Boolean
        Dim strSQLCommand As String = "Select count(*) as c From ProfileRelations Inner join Profile on Profile.ProfileId = ProfileRelations.ProfileId and Profile.Member = 1 and (Profile.Inactive = 0 or Profile.DateInactive > getdate()) Where ProfileRelations.MainContact = 1 and ProfileRelations.RelProfileID = @ProfileId"
        Dim wdata As New WC_Data(Me.ConnectionString)
        Dim intCount As Integer = 0
        Try
            wdata.AddParameterToSQLCommand("@ProfileId", SqlDbType.Int)
            wdata.SetSQLCommandParameterValue("@ProfileId", ProfileId)

            intCount = CInt(wdata.ExecuteScalarCommand(strSQLCommand, WC_Data.ExpectedType.NumberType, Nothing, Nothing))
        Finally
            wdata.Dispose()
        End Try
        Return intCount > 0
    End Function
    ''' <summary>
    ''' Same member and active test as the main-contact check, but the relation's type must be
    ''' marked PrimaryRelation = 1 instead of being flagged MainContact.
    ''' </summary>
    Public Function IsProfileRelatedToMemberAsPrimaryRelation(ByVal ProfileId As Integer) As Boolean
        Dim strSQLCommand As String = "Select count(*) as c From ProfileRelations Inner join Profile on Profile.ProfileId = ProfileRelations.ProfileId and Profile.Member = 1 and (Profile.Inactive = 0 or Profile.DateInactive > getdate()) Inner Join RelationType On ProfileRelations.RelationTypeID = RelationType.RelationTypeID Where RelationType.PrimaryRelation = 1 and ProfileRelations.RelProfileID = @ProfileId"
        Dim wdata As New WC_Data(Me.ConnectionString)
        Dim intCount As Integer = 0
        Try
            wdata.AddParameterToSQLCommand("@ProfileId", SqlDbType.Int)
            wdata.SetSQLCommandParameterValue("@ProfileId", ProfileId)

            intCount = CInt(wdata.ExecuteScalarCommand(strSQLCommand, WC_Data.ExpectedType.NumberType, Nothing, Nothing))
        Finally
            wdata.Dispose()
        End Try
        Return intCount > 0
    End Function
    ''' <summary>
    ''' Broadest of the three checks: any relation from an active member profile to this profile
    ''' returns True, whatever its type or main-contact flag.
    ''' </summary>
    Public Function IsProfileRelatedToAnyMember(ByVal ProfileId As Integer) As Boolean
        Dim strSQLCommand As String = "Select count(*) as c From ProfileRelations Inner join Profile on Profile.ProfileId = ProfileRelations.ProfileId and Profile.Member = 1 and (Profile.Inactive = 0 or Profile.DateInactive > getdate()) Where ProfileRelations.RelProfileID = @ProfileId"
        Dim wdata As New WC_Data(Me.ConnectionString)
        Dim intCount As Integer = 0
        Try
            wdata.AddParameterToSQLCommand("@ProfileId", SqlDbType.Int)
            wdata.SetSQLCommandParameterValue("@ProfileId", ProfileId)

            intCount = CInt(wdata.ExecuteScalarCommand(strSQLCommand, WC_Data.ExpectedType.NumberType, Nothing, Nothing))
        Finally
            wdata.Dispose()
        End Try
        Return intCount > 0
    End Function
    ''' <summary>
    ''' Returns one pick-list entry per relation owned by any of the given profiles. ID is the
    ''' related profile, RelatedID is the owning profile, and RelatedDescription is the inverse
    ''' relation type name. An empty ID list returns an empty list, and the "none" entry is only
    ''' added when at least one ID is given.
    ''' </summary>
    Public Function GetRelatedProfilesPickList(ByVal ProfileIDs As List(Of Integer), Optional ByVal IncludeNoneValue As Boolean = False, Optional ByVal NoneDescription As String = "") As List(Of BO.WC_PickList)
        Dim objProfiles As New List(Of BO.WC_PickList)
        If ProfileIDs.Count > 0 Then
            If IncludeNoneValue = True Then
                Dim objEmptyPickList As New WelviNo.WC_PickList
                objEmptyPickList.ID = 0
                objEmptyPickList.Description = NoneDescription
                objEmptyPickList.RelatedID = 0
                objProfiles.Add(objEmptyPickList)
            End If

            Dim wdata As WC_Data = InitializeDataAccessLayer()
            Try
                ' Primary relations sort first (a missing RelationType counts as 0), then entries
                ' sort by ReportName. ISNULL keeps column 3 non-null, so GetString(3) does not
                ' meet a DBNull there.
                Dim strSQLCommand As String = "Select Profile.ReportName, Profile.ProfileID, ProfileRelations.ProfileID, ISNULL(RelationType.RelationType, '') as RelationType From ProfileRelations Inner Join Profile On ProfileRelations.RelProfileID = Profile.ProfileID Left Outer Join RelationType on ProfileRelations.InvRelationTypeID = RelationType.RelationTypeID Where ProfileRelations.ProfileID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False) & ") Order By ISNULL(RelationType.PrimaryRelation, 0) DESC, Profile.ReportName ASC"
                wdata.OpenDataReader(strSQLCommand, CommandType.Text, Nothing)

                While wdata.DataReader.Read()
                    Dim objProfile As New BO.WC_PickList
                    objProfile.Description = wdata.DataReader.GetString(0)
                    objProfile.ID = wdata.DataReader.GetInt32(1)
                    objProfile.RelatedID = wdata.DataReader.GetInt32(2)
                    objProfile.RelatedDescription = wdata.DataReader.GetString(3)
                    ' Adds the relation type in parentheses when present. For example, ReportName
                    ' "Finance Dept" with type "Employer" becomes "Finance Dept (Employer)".
                    If objProfile.RelatedDescription.Trim <> "" Then
                        objProfile.Description &= " (" & objProfile.RelatedDescription & ")"
                    End If
                    objProfiles.Add(objProfile)
                End While
                wdata.CloseDataReader()
                wdata.Dispose()
            Catch ex As Exception
                Throw ex
            Finally
                wdata.Dispose()
            End Try
        End If
        Return objProfiles
    End Function
    ''' <summary>
    ''' Single-ID convenience overload; it wraps the ID in a one-item list and returns the
    ''' list-based overload's result.
    ''' </summary>
    Public Function GetRelatedProfilesPickList(ByVal ProfileID As Integer, Optional ByVal IncludeNoneValue As Boolean = False, Optional ByVal NoneDescription As String = "") As List(Of BO.WC_PickList)
        Dim objProfiles As New List(Of BO.WC_PickList)
        Dim ProfileIDs As New List(Of Integer)
        ProfileIDs.Add(ProfileID)
        Return Me.GetRelatedProfilesPickList(ProfileIDs, IncludeNoneValue, NoneDescription)
    End Function
    ''' <summary>
    ''' Always starts with a placeholder entry (NoneDescription, 0, "", ""). It then gathers the
    ''' RelProfileID of each relation owned by ProfileID, loads those profiles through GetProfiles,
    ''' and adds one name/ID/first/last entry per profile. With no relations, only the placeholder
    ''' is returned.
    ''' </summary>
    Public Function GetRelatedProfilesWithNoneDescription(ByVal ProfileID As Integer, ByVal NoneDescription As String) As List(Of BO.WC_NameValueValueValue)
        Dim objProfiles As New List(Of BO.WC_NameValueValueValue)
        objProfiles.Add(New BO.WC_NameValueValueValue(NoneDescription, 0, "", ""))
        Dim ProfileIDs As New List(Of Integer)
        Dim objProfileRelationManager As New WC_ProfileRelationManager
        objProfileRelationManager.ConnectionString = Me.ConnectionString
        For Each objProfileRelation In objProfileRelationManager.GetProfileRelationsListByProfileID(ProfileID)
            ProfileIDs.Add(objProfileRelation.RelProfileID)
        Next
        If ProfileIDs.Count > 0 Then
            For Each objProfile In Me.GetProfiles(ProfileIDs)
                Dim objProfileBE As New WC_NameValueValueValue(objProfile.ReportName, objProfile.ProfileId, objProfile.FirstName, objProfile.LastName)
                objProfiles.Add(objProfileBE)
            Next
        End If
        Return objProfiles
    End Function
    ''' <summary>
    ''' Loads every profile related to ProfileID and moves the main contact to the front. Each
    ''' profile gets sort key 0 if it is the main contact and 1 otherwise, and ascending sort puts
    ''' key 0 first. If several relations are flagged MainContact, the last one read wins. List.Sort
    ''' is not stable, so the order among the key-1 profiles may differ from what GetProfiles
    ''' returned.
    ''' </summary>
    Public Function GetRelatedProfiles(ByVal ProfileID As Integer) As List(Of WelviNo.WC_Profile)
        Dim objProfiles As New List(Of BO.WC_Profile)
        Dim ProfileIDs As New List(Of Integer)
        Dim objProfileRelationManager As New WC_ProfileRelationManager
        objProfileRelationManager.ConnectionString = Me.ConnectionString
        Dim intMainContact As Integer = 0
        For Each objProfileRelation In objProfileRelationManager.GetProfileRelationsListByProfileID(ProfileID)
            If (objProfileRelation.MainContact = True) Then
                intMainContact = objProfileRelation.RelProfileID
            End If
            ProfileIDs.Add(objProfileRelation.RelProfileID)
        Next
        If ProfileIDs.Count > 0 Then
            objProfiles = Me.GetProfiles(ProfileIDs)
        End If
        For Each objProfile In objProfiles
            If objProfile.ProfileId = intMainContact Then
                objProfile.ObjectSortValue1 = 0
            Else
                objProfile.ObjectSortValue1 = 1
            End If
        Next
        objProfiles.Sort(Function(x, y) x.ObjectSortValue1 - y.ObjectSortValue1)
        Return objProfiles
    End Function
    ''' <summary>
    ''' Same as the overload above, but only relations of the given RelationTypeID are loaded. The
    ''' main contact is still chosen from all relations, so it only leads the list when its relation
    ''' also has this type.
    ''' </summary>
    Public Function GetRelatedProfiles(ByVal ProfileID As Integer, ByVal RelationTypeID As Integer) As List(Of WelviNo.WC_Profile)
        Dim objProfiles As New List(Of BO.WC_Profile)
        Dim ProfileIDs As New List(Of Integer)
        Dim objProfileRelationManager As New WC_ProfileRelationManager
        objProfileRelationManager.ConnectionString = Me.ConnectionString
        Dim intMainContact As Integer = 0
        For Each objProfileRelation In objProfileRelationManager.GetProfileRelationsListByProfileID(ProfileID)
            If (objProfileRelation.MainContact = True) Then
                intMainContact = objProfileRelation.RelProfileID
            End If
            If objProfileRelation.RelationTypeID = RelationTypeID Then
                ProfileIDs.Add(objProfileRelation.RelProfileID)
            End If
        Next
        If ProfileIDs.Count > 0 Then
            objProfiles = Me.GetProfiles(ProfileIDs)
        End If
        For Each objProfile In objProfiles
            If objProfile.ProfileId = intMainContact Then
                objProfile.ObjectSortValue1 = 0
            Else
                objProfile.ObjectSortValue1 = 1
            End If
        Next
        objProfiles.Sort(Function(x, y) x.ObjectSortValue1 - y.ObjectSortValue1)
        Return objProfiles
    End Function
    ''' <summary>
    ''' Puts a placeholder profile with ProfileId 0 and the given name first, followed by the
    ''' related profiles in main-contact-first order.
    ''' </summary>
    Public Function GetRelatedProfilesWithBlankProfile(ByVal ProfileID As Integer, ByVal BlankName As String) As List(Of BO.WC_Profile)
        Dim objProfiles As New List(Of BO.WC_Profile)

        Dim objProfile As New BO.WC_Profile
        objProfile.ReportName = BlankName
        objProfile.ProfileId = 0
        objProfiles.Add(objProfile)

        objProfiles.AddRange(Me.GetRelatedProfiles(ProfileID))
        Return objProfiles
    End Function
    ''' <summary>
    ''' Same pick-list shape as GetRelatedProfilesPickList, but the owning profiles are the ones
    ''' linked to the given tasks. Unlike the profile version, the "none" entry is added even when
    ''' the task list is empty or has no usable IDs.
    ''' </summary>
    Public Function GetRelatedProfilesPickListFromTaskIDs(ByVal TaskIDs As List(Of Integer), Optional ByVal IncludeNoneValue As Boolean = False, Optional ByVal NoneDescription As String = "") As List(Of BO.WC_PickList)
        Dim objProfiles As New List(Of BO.WC_PickList)

        If IncludeNoneValue = True Then
            Dim objEmptyPickList As New WelviNo.WC_PickList
            objEmptyPickList.ID = 0
            objEmptyPickList.Description = NoneDescription
            objEmptyPickList.RelatedID = 0
            objProfiles.Add(objEmptyPickList)
        End If

        Dim wdata As WC_Data = InitializeDataAccessLayer()
        Try
            Dim blnHasData As Boolean = False
            ' The query runs only if at least one task ID is positive. Otherwise the list holds at
            ' most the "none" entry. The SQL also excludes TaskID 0.
            For Each intTaskID In TaskIDs
                If intTaskID > 0 Then
                    blnHasData = True
                    Exit For
                End If
            Next
            If blnHasData = True Then
                Dim strSQLCommand As String = "Select Profile.ReportName, Profile.ProfileID, ProfileRelations.ProfileID, ISNULL(RelationType.RelationType, '') as RelationType From ProfileRelations Inner Join Profile On ProfileRelations.RelProfileID = Profile.ProfileID Left Outer Join RelationType on ProfileRelations.InvRelationTypeID = RelationType.RelationTypeID Where ProfileRelations.ProfileID  in (Select Tasks.ProfileID From Tasks Where Tasks.TaskID <> 0 And Tasks.TaskID In (" & WC_ListHelper.ConvertListToCommaSeperatedString(TaskIDs, False) & ")) Order By ISNULL(RelationType.PrimaryRelation, 0) DESC, Profile.ReportName ASC"
                wdata.OpenDataReader(strSQLCommand, CommandType.Text, Nothing)
                While wdata.DataReader.Read()
                    Dim objProfile As New BO.WC_PickList
                    objProfile.Description = wdata.DataReader.GetString(0)
                    objProfile.ID = wdata.DataReader.GetInt32(1)
                    objProfile.RelatedID = wdata.DataReader.GetInt32(2)
                    objProfile.RelatedDescription = wdata.DataReader.GetString(3)
                    If objProfile.RelatedDescription.Trim <> "" Then
                        objProfile.Description &= " (" & objProfile.RelatedDescription & ")"
                    End If
                    objProfiles.Add(objProfile)
                End While
                wdata.CloseDataReader()
                wdata.Dispose()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            wdata.Dispose()
        End Try
        Return objProfiles
    End Function
    ''' <summary>
    ''' Single-task convenience overload that forwards to the list version.
    ''' </summary>
    Public Function GetRelatedProfilesPickListFromTaskID(ByVal TaskID As Integer, Optional ByVal IncludeNoneValue As Boolean = False, Optional ByVal NoneDescription As String = "") As List(Of BO.WC_PickList)
        Dim objProfiles As New List(Of BO.WC_PickList)
        Dim TaskIDs As New List(Of Integer)
        TaskIDs.Add(TaskID)
        Return Me.GetRelatedProfilesPickListFromTaskIDs(TaskIDs, IncludeNoneValue, NoneDescription)
    End Function
    ''' <summary>
    ''' Like GetRelatedProfilesPickList, but only related profiles with OrgInd = 1 are returned. It
    ''' applies no ordering and no relation-type suffix, and RelatedDescription is left unset.
    ''' </summary>
    Public Function GetRelatedOrgProfilesPickList(ByVal ProfileIDs As List(Of Integer), Optional ByVal IncludeNoneValue As Boolean = False, Optional ByVal NoneDescription As String = "") As List(Of BO.WC_PickList)
        Dim objProfiles As New List(Of BO.WC_PickList)
        If ProfileIDs.Count > 0 Then
            If IncludeNoneValue = True Then
                Dim objEmptyPickList As New WelviNo.WC_PickList
                objEmptyPickList.ID = 0
                objEmptyPickList.Description = NoneDescription
                objEmptyPickList.RelatedID = 0
                objProfiles.Add(objEmptyPickList)
            End If

            Dim wdata As WC_Data = InitializeDataAccessLayer()
            Try
                Dim strSQLCommand As String = "Select ReportName, Profile.ProfileID, ProfileRelations.ProfileID From ProfileRelations Inner Join Profile On ProfileRelations.RelProfileID = Profile.ProfileID  Where Profile.OrgInd = 1 And ProfileRelations.ProfileID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False) & ")"
                wdata.OpenDataReader(strSQLCommand, CommandType.Text, Nothing)

                While wdata.DataReader.Read()
                    Dim objProfile As New BO.WC_PickList
                    objProfile.Description = wdata.DataReader.GetString(0)
                    objProfile.ID = wdata.DataReader.GetInt32(1)
                    objProfile.RelatedID = wdata.DataReader.GetInt32(2)
                    objProfiles.Add(objProfile)
                End While
                wdata.CloseDataReader()
                wdata.Dispose()
            Catch ex As Exception
                Throw ex
            Finally
                wdata.Dispose()
            End Try
        End If
        Return objProfiles
    End Function
    ''' <summary>
    ''' Mirror of the organization version, keeping only related profiles with OrgInd = 0.
    ''' </summary>
    Public Function GetRelatedIndProfilesPickList(ByVal ProfileIDs As List(Of Integer), Optional ByVal IncludeNoneValue As Boolean = False, Optional ByVal NoneDescription As String = "") As List(Of BO.WC_PickList)
        Dim objProfiles As New List(Of BO.WC_PickList)
        If ProfileIDs.Count > 0 Then
            If IncludeNoneValue = True Then
                Dim objEmptyPickList As New WelviNo.WC_PickList
                objEmptyPickList.ID = 0
                objEmptyPickList.Description = NoneDescription
                objEmptyPickList.RelatedID = 0
                objProfiles.Add(objEmptyPickList)
            End If

            Dim wdata As WC_Data = InitializeDataAccessLayer()
            Try
                Dim strSQLCommand As String = "Select ReportName, Profile.ProfileID, ProfileRelations.ProfileID From ProfileRelations Inner Join Profile On ProfileRelations.RelProfileID = Profile.ProfileID  Where Profile.OrgInd = 0 And ProfileRelations.ProfileID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False) & ")"
                wdata.OpenDataReader(strSQLCommand, CommandType.Text, Nothing)

                While wdata.DataReader.Read()
                    Dim objProfile As New BO.WC_PickList
                    objProfile.Description = wdata.DataReader.GetString(0)
                    objProfile.ID = wdata.DataReader.GetInt32(1)
                    objProfile.RelatedID = wdata.DataReader.GetInt32(2)
                    objProfiles.Add(objProfile)
                End While
                wdata.CloseDataReader()
                wdata.Dispose()
            Catch ex As Exception
                Throw ex
            Finally
                wdata.Dispose()
            End Try
        End If
        Return objProfiles
    End Function
    ''' <summary>
    ''' Shared entry point that creates a fresh WC_ProfileManager and delegates to
    ''' GetProfileFromProfileID. A blank or whitespace ConnectionString leaves the new manager's own
    ''' connection string untouched.
    ''' </summary>
    Public Overloads Shared Function GetProfile(ByVal ProfileID As Integer, Optional ByVal ConnectionString As String = "") As BO.WC_Profile
        Dim objProfile As New BO.WC_Profile

        Dim ProfileIDs As New List(Of Integer)
        ProfileIDs.Add(ProfileID)
        Dim objProfilemanager As New WC_ProfileManager
        If ConnectionString.Trim <> "" Then
            objProfilemanager.ConnectionString = ConnectionString
        End If

        objProfile = objProfileManager.GetProfileFromProfileID(ProfileID)
        Return objProfile
    End Function
    ''' <summary>
    ''' Shared wrapper that loads the profile with a blank connection string, so the manager's own
    ''' connection string is used.
    ''' </summary>
    Public Overloads Shared Function GetProfileByProfileID(ByVal ProfileID As Integer) As BO.WC_Profile
        Return WC_ProfileManager.GetProfile(ProfileID, "")
    End Function
    ''' <summary>
    ''' Decrypts the string with WC_EncryptionManager and converts it with CInt. A decrypted value
    ''' that is not numeric throws InvalidCastException before any lookup.
    ''' </summary>
    Public Overloads Shared Function GetProfileByEncryptedProfileID(ByVal EncryptedProfileID As String) As BO.WC_Profile

        Return WC_ProfileManager.GetProfile(CInt(WC_EncryptionManager.DeCryptString(EncryptedProfileID)), "")
    End Function
    ''' <summary>
    ''' Returns the profile's ReportName as text by way of a scalar query. Exceptions are rethrown
    ''' after the data layer is disposed.
    ''' </summary>
    Public Overloads Shared Function GetProfileReportName(ByVal ProfileID As Integer) As String
        Dim strReportName As String = ""

        Dim wdata As New WC_Data("")
        Try
            Dim strSQLCommand As String = "Select ReportName From Profile Where ProfileID = " & ProfileID.ToString
            strReportName = wdata.ExecuteScalarCommand(strSQLCommand, WC_Data.ExpectedType.StringType, Nothing, Nothing).ToString
        Catch ex As Exception
            Throw ex
        Finally
            wdata.Dispose()
        End Try

        Return strReportName
    End Function

    ''' <summary>
    ''' Same scalar pattern as GetProfileReportName, but it reads the ASF column.
    ''' </summary>
    Public Overloads Shared Function GetProfileASF(ByVal ProfileID As Integer) As String
        Dim strReportName As String = ""

        Dim wdata As New WC_Data("")
        Try
            Dim strSQLCommand As String = "Select ASF From Profile Where ProfileID = " & ProfileID.ToString
            strReportName = wdata.ExecuteScalarCommand(strSQLCommand, WC_Data.ExpectedType.StringType, Nothing, Nothing).ToString
        Catch ex As Exception
            Throw ex
        Finally
            wdata.Dispose()
        End Try

        Return strReportName
    End Function

    ''' <summary>
    ''' Same scalar pattern, reading Email; the optional connection string is passed straight to
    ''' WC_Data.
    ''' </summary>
    Public Overloads Shared Function GetProfileEmail(ByVal ProfileID As Integer, Optional ByVal ConnectionString As String = "") As String
        Dim strEmail As String = ""

        Dim wdata As New WC_Data(ConnectionString)
        Try
            Dim strSQLCommand As String = "Select Email From Profile Where ProfileID = " & ProfileID.ToString
            strEmail = wdata.ExecuteScalarCommand(strSQLCommand, WC_Data.ExpectedType.StringType, Nothing, Nothing).ToString
        Catch ex As Exception
            Throw ex
        Finally
            wdata.Dispose()
        End Try

        Return strEmail
    End Function
    ''' <summary>
    ''' Same scalar pattern, reading Website through WC_Data created with an empty connection
    ''' string.
    ''' </summary>
    Public Overloads Shared Function GetProfileWebsite(ByVal ProfileID As Integer) As String
        Dim strWebsite As String = ""

        Dim wdata As New WC_Data("")
        Try
            Dim strSQLCommand As String = "Select Website From Profile Where ProfileID = " & ProfileID.ToString
            strWebsite = wdata.ExecuteScalarCommand(strSQLCommand, WC_Data.ExpectedType.StringType, Nothing, Nothing).ToString
        Catch ex As Exception
            Throw ex
        Finally
            wdata.Dispose()
        End Try

        Return strWebsite
    End Function

End Class
