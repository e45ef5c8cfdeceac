' Keeps named social-media settings in the SocialMediaSettings table, reading and writing them
' through WC_Data with SQL built from literal values. A value longer than 254 characters goes to
' SettingValue_Large with SettingValue blanked, and a shorter one goes the other way.
' MapDataReaderToObject reverses this on read by preferring SettingValue_Large whenever it holds
' text. Save runs a whole list in one transaction, chooses insert, update or delete for each item
' by checking for an existing row on that same connection, and resets item states only after the
' commit. The query helpers look up one setting by its enum name and turn its value into a Boolean
' with CBool, and the new-member auto-post combines those answers before calling
' WC_SocialMediaIntegrationManager.
Imports System.Data.SqlClient
Imports WelviNo

Public Class WC_SocialMediaSettingsManager

#Region "Saving Methods"

    ''' <summary>
    ''' Builds one INSERT with every value inlined by WC_Data.GetStringSQLValue and its column
    ''' length limit. The ID returned by ExecuteInsertCommand is written back to obj.ID, so the
    ''' caller's object carries the new key afterwards.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_SocialMediaSetting, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim strSQL As String = ""
            ' The 254 limit must match the one in MapDataReaderToObject. For example, a
            ' 300-character value is stored as SettingValue '' with the full text in
            ' SettingValue_Large, and reading it back picks the large column.
            If obj.SettingValue.ToString.Length > 254 Then
                strSQL = "Insert Into SocialMediaSettings(SettingName, SettingValue, SettingValue_Large, SettingType)" +
                "VALUES(" + WC_Data.GetStringSQLValue(obj.SettingName_String, 150) + ", " +
                "'', " +
                WC_Data.GetStringSQLValue(obj.SettingValue, 1073741823) + ", " +
                WC_Data.GetStringSQLValue(obj.SettingType.ToString, 100) + ")"
            Else
                strSQL = "Insert Into SocialMediaSettings(SettingName, SettingValue, SettingValue_Large, SettingType)" +
                "VALUES(" + WC_Data.GetStringSQLValue(obj.SettingName_String, 150) + ", " +
                WC_Data.GetStringSQLValue(obj.SettingValue, 254) + ", " +
                "'', " +
                WC_Data.GetStringSQLValue(obj.SettingType.ToString, 100) + ")"
            End If
            Dim objWCData As WC_Data = New WC_Data
            ' When a connection is passed, the command joins the caller's transaction. Save relies
            ' on this so every statement commits or rolls back together; with no connection,
            ' WC_Data runs the command by itself.
            If Not TransactionConnection Is Nothing Then
                obj.ID = objWCData.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                obj.ID = objWCData.ExecuteInsertCommand(strSQL)
            End If
            objWCData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Finds the row by the enum name in SettingName, not by ID, and rewrites all four columns.
    ''' Both value columns are always set, so a value that shrinks from 300 to 10 characters also
    ''' clears SettingValue_Large, and no stale long text is left to win on read.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_SocialMediaSetting, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim strSQL As String = ""
            If obj.SettingValue.ToString.Length > 254 Then
                strSQL = "Update SocialMediaSettings " +
                "Set " +
                "SettingName = " + WC_Data.GetStringSQLValue(obj.SettingName_String, 150) + ", " +
                "SettingValue = '', " +
                "SettingValue_Large = " + WC_Data.GetStringSQLValue(obj.SettingValue.ToString, 1073741823) + ", " +
                "SettingType = " + WC_Data.GetStringSQLValue(obj.SettingType.ToString, 100) + " " +
                "Where SettingName = " + WC_Data.GetStringSQLValue(obj.SettingName.ToString)
            Else
                ' Short-value branch: SettingValue gets the text, trimmed to the 254 limit by
                ' GetStringSQLValue, and SettingValue_Large is emptied.
                strSQL = "Update SocialMediaSettings " +
                "Set " +
                "SettingName = " + WC_Data.GetStringSQLValue(obj.SettingName_String, 150) + ", " +
                "SettingValue = " + WC_Data.GetStringSQLValue(obj.SettingValue, 254) + ", " +
                "SettingValue_Large = '', " +
                "SettingType = " + WC_Data.GetStringSQLValue(obj.SettingType.ToString, 100) + " " +
                "Where SettingName = " + WC_Data.GetStringSQLValue(obj.SettingName.ToString)
            End If
            Dim objWCData As WC_Data = New WC_Data
            If Not TransactionConnection Is Nothing Then
                ' Any transaction passed in is used here as well, matching Insert.
                objWCData.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objWCData.ExecuteUpdateCommand(strSQL)
            End If
            objWCData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Removes every row whose SettingName equals the enum name, so duplicate rows with that name
    ''' all go at once; the ID is not used.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_SocialMediaSetting, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim strSQL As String
            strSQL = "Delete From SocialMediaSettings Where SettingName = " + WC_Data.GetStringSQLValue(obj.SettingName.ToString)
            Dim objWCData As WC_Data = New WC_Data
            If Not TransactionConnection Is Nothing Then
                objWCData.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objWCData.ExecuteDeleteCommand(strSQL)
            End If
            objWCData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The LIKE pattern removes every row whose name contains "facebook" anywhere, not one named
    ''' setting.
    ''' </summary>
    Public Sub DeleteFacebookSettings(Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim strSQL As String
            strSQL = "Delete From SocialMediaSettings Where SettingName Like " + WC_Data.GetStringSQLValue("%facebook%")
            Dim objWCData As WC_Data = New WC_Data
            If Not TransactionConnection Is Nothing Then
                objWCData.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objWCData.ExecuteDeleteCommand(strSQL)
            End If
            objWCData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Same as DeleteFacebookSettings, but for rows whose name contains "twitter".
    ''' </summary>
    Public Sub DeleteTwitterSettings(Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim strSQL As String
            strSQL = "Delete From SocialMediaSettings Where SettingName Like " + WC_Data.GetStringSQLValue("%twitter%")
            Dim objWCData As WC_Data = New WC_Data
            If Not TransactionConnection Is Nothing Then
                objWCData.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objWCData.ExecuteDeleteCommand(strSQL)
            End If
            objWCData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Opens one connection and a ReadUncommitted transaction for the whole list, so either all
    ''' items persist or none do, and every helper call below gets that same connection and
    ''' transaction.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_SocialMediaSetting))
        Dim objData As New WC_Data()
        objData.Connection.Open()
        Dim objSqlTransaction As SqlClient.SqlTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            For Each obj As WC_SocialMediaSetting In objCollection
                ' The existence check runs inside the open transaction, so it sees rows inserted
                ' earlier in this loop. If the list holds two items with the same name and no row
                ' exists yet, the first is inserted and the second is then found and updated.
                If HasSocialMediaSetting(obj.SettingName, objData.Connection, objSqlTransaction) = False Then
                    ' Any item whose name has no row is forced to Added with ID 0, whatever state
                    ' it had, including Removed.
                    obj.ID = 0
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                Else
                    ' An existing row becomes Modified unless the item is marked Removed, so an
                    ' Unchanged item is still rewritten. Only those two outcomes and Added reach
                    ' the Select Case below.
                    If Not obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed Then
                        obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified
                    End If
                End If
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, objData.Connection, objSqlTransaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, objData.Connection, objSqlTransaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, objData.Connection, objSqlTransaction)
                End Select
            Next
            ' States are reset to Unchanged only after a successful commit. If anything fails, the
            ' items keep the states set in the loop above.
            objSqlTransaction.Commit()
            For Each obj As WC_SocialMediaSetting In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' Any failure in the loop or the commit is passed, with the transaction, to
            ' WC_SQLTransaction.RollBackTransaction. The Finally block then disposes the
            ' connection either way.
            WC_SQLTransaction.RollBackTransaction(objSqlTransaction, ex)
        Finally
            objData.Dispose()
        End Try
    End Sub

#End Region

#Region "Get Methods"

    ''' <summary>
    ''' An empty ID list returns an empty list without touching the database. Otherwise the IDs are
    ''' joined into a comma-separated IN list.
    ''' </summary>
    Public Function GetSocialMediaSettingsList(ByVal IDs As List(Of Int32)) As List(Of WC_SocialMediaSetting)
        Dim colSocialMediaSettings As New List(Of WC_SocialMediaSetting)
        Dim objData As New WC_Data
        Try
            If IDs.Count > 0 Then
                Dim strSQL As String = "Select * From SocialMediaSettings Where ID in (" + WC_ListHelper.ConvertListToCommaSeperatedString(IDs, False) + ")"
                objData.OpenDataReader(strSQL, CommandType.Text)
                While objData.DataReader.Read
                    Dim obj As New WC_SocialMediaSetting
                    MapDataReaderToObject(objData.DataReader, obj)
                    ' Called after mapping, so it acts on the values just loaded from the row.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    colSocialMediaSettings.Add(obj)
                End While
                objData.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return colSocialMediaSettings
    End Function

    ''' <summary>
    ''' Reads every row with the same mapping steps as GetSocialMediaSettingsList, but with no
    ''' filter.
    ''' </summary>
    Public Function GetSocialMediaSettings() As List(Of WC_SocialMediaSetting)
        Dim colSocialMediaSettings As New List(Of WC_SocialMediaSetting)
        Dim objData As New WC_Data
        Try
            Dim strSQL As String = "Select * From SocialMediaSettings"
            objData.OpenDataReader(strSQL, CommandType.Text)
            While objData.DataReader.Read
                Dim obj As New WC_SocialMediaSetting
                MapDataReaderToObject(objData.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                colSocialMediaSettings.Add(obj)
            End While
            objData.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return colSocialMediaSettings
    End Function

    ''' <summary>
    ''' Reads the whole table and matches names in code, ignoring case and surrounding spaces. For
    ''' example, a stored name "twitterpublishnews " matches TwitterPublishNews. The first match
    ''' wins. If nothing matches, the new object comes back with only SettingName set.
    ''' </summary>
    Public Function GetSocialMediaSetting(ByVal SettingName As WC_SocialMediaSetting.SettingNameEnum) As WC_SocialMediaSetting
        Dim obj As New WC_SocialMediaSetting
        obj.SettingName = SettingName
        Dim objData As New WC_Data
        Try
            Dim strSQL As String = "Select * From SocialMediaSettings"
            objData.OpenDataReader(strSQL, CommandType.Text)
            While objData.DataReader.Read
                ' The enum name is compared as text, so a row whose name differs from every enum
                ' member is never returned here.
                If objData.DataReader.Item("SettingName").ToString.ToLower.Trim = SettingName.ToString.ToLower.Trim Then
                    MapDataReaderToObject(objData.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    Exit While
                End If
            End While
            objData.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return obj
    End Function

    ''' <summary>
    ''' The value comes from GetSocialMediaSetting, so each call is a full table read. A missing
    ''' setting yields whatever SettingValue a new WC_SocialMediaSetting holds.
    ''' </summary>
    Public Function GetSocialMediaSettingValue(ByVal SettingName As WC_SocialMediaSetting.SettingNameEnum) As Object
        Dim objValue As Object = GetSocialMediaSetting(SettingName).SettingValue
        Return objValue
    End Function

    ''' <summary>
    ''' Counts matching rows and returns True for one or more. Unlike Update and Delete, the name is
    ''' lowercased and trimmed before it goes into the SQL. The optional transaction lets Save see
    ''' its own uncommitted inserts.
    ''' </summary>
    Public Function HasSocialMediaSetting(ByVal SettingName As WC_SocialMediaSetting.SettingNameEnum, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing) As Boolean
        Dim bReturnValue As Boolean = False
        Dim objData As New WC_Data
        Try
            Dim strSQL As String = "Select Count(*) " +
                                   "From SocialMediaSettings " +
                                   "Where SettingName = " + WC_Data.GetStringSQLValue(SettingName.ToString.ToLower.Trim)
            Dim iCount As Int32 = CInt(objData.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject))
            If iCount > 0 Then
                bReturnValue = True
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return bReturnValue
    End Function

    ''' <summary>
    ''' Each column is mapped only if the reader has it, so a partial select leaves the other
    ''' properties as they are.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WC_SocialMediaSetting)
        If WC_Data.DataReaderHasColumn("ID", DataReader) = True Then
            obj.ID = CInt(WC_Data.GetDataReaderItemValue("ID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("SettingName", DataReader) = True Then
            ' Finds the enum member by scanning its names case-insensitively. A stored name that
            ' matches no member leaves obj.SettingName unchanged, which in GetSocialMediaSetting
            ' is the name it was asked for.
            Dim arrNames() As String = System.Enum.GetNames(GetType(WC_SocialMediaSetting.SettingNameEnum))
            For Each strName As String In arrNames
                If strName.ToLower.Trim = CStr(WC_Data.GetDataReaderItemValue("SettingName", DataReader)).ToLower.Trim Then
                    obj.SettingName = CType(CInt(System.Enum.Parse(GetType(WC_SocialMediaSetting.SettingNameEnum), strName)), WC_SocialMediaSetting.SettingNameEnum)
                    Exit For
                End If
            Next
        End If
        If WC_Data.DataReaderHasColumn("SettingValue", DataReader) = True Then
            ' SettingValue_Large wins when SettingValue is over 254 characters or the large column
            ' has any text. Convert.ToString turns Nothing into an empty string, so a missing
            ' large value counts as length 0. SettingValue_Large is read here without a
            ' DataReaderHasColumn check.
            If CStr(WC_Data.GetDataReaderItemValue("SettingValue", DataReader)).Length > 254 OrElse
               Convert.ToString(WC_Data.GetDataReaderItemValue("SettingValue_Large", DataReader)).Length > 0 Then
                obj.SettingValue = CStr(WC_Data.GetDataReaderItemValue("SettingValue_Large", DataReader))
            Else
                obj.SettingValue = CStr(WC_Data.GetDataReaderItemValue("SettingValue", DataReader))
            End If
        End If
    End Sub

    ''' <summary>
    ''' CBool on the stored text gives True for "True" or a non-zero number such as "1". Text that
    ''' is neither a Boolean nor a number raises InvalidCastException, and that propagates to the
    ''' caller.
    ''' </summary>
    Public Function PromptingIsRequiredForTwitter() As Boolean
        Dim bRequired As Boolean = False
        Dim obj As Object
        obj = GetSocialMediaSettingValue(WC_SocialMediaSetting.SettingNameEnum.TwitterPropmtUserToPost)
        If CBool(obj) = True Then
            bRequired = True
        End If
        Return bRequired
    End Function

    Public Function PromptingIsRequiredForFacebook() As Boolean
        Dim bRequired As Boolean = False
        Dim obj As Object
        obj = GetSocialMediaSettingValue(WC_SocialMediaSetting.SettingNameEnum.FacebookPromptUserToPost)
        If CBool(obj) = True Then
            bRequired = True
        End If
        Return bRequired
    End Function

    ''' <summary>
    ''' Or, unlike OrElse, evaluates both sides, so both settings are always read, at one table read
    ''' each.
    ''' </summary>
    Public Function PromptingIsRequiredForTwitterOrFacebook() As Boolean
        If PromptingIsRequiredForTwitter() = True _
         Or PromptingIsRequiredForFacebook() = True Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' True when either the Twitter or the Facebook news setting is on. Both are read even when the
    ''' first is already True.
    ''' </summary>
    Public Function PostingIsRequireForNewsArticles() As Boolean
        Dim bRequired As Boolean = False
        Dim obj As Object
        obj = GetSocialMediaSettingValue(WC_SocialMediaSetting.SettingNameEnum.TwitterPublishNews)
        If CBool(obj) = True Then
            bRequired = True
        End If
        obj = GetSocialMediaSettingValue(WC_SocialMediaSetting.SettingNameEnum.FacebookPublishNews)
        If CBool(obj) = True Then
            bRequired = True
        End If
        Return bRequired
    End Function

    ''' <summary>
    ''' Same pattern as PostingIsRequireForNewsArticles, for the two new-member settings.
    ''' </summary>
    Public Function PostingIsRequireForNewMembers() As Boolean
        Dim bRequired As Boolean = False
        Dim obj As Object
        obj = GetSocialMediaSettingValue(WC_SocialMediaSetting.SettingNameEnum.TwitterPublishNewMembers)
        If CBool(obj) = True Then
            bRequired = True
        End If
        obj = GetSocialMediaSettingValue(WC_SocialMediaSetting.SettingNameEnum.FacebookPublishNewMembers)
        If CBool(obj) = True Then
            bRequired = True
        End If
        Return bRequired
    End Function

    ''' <summary>
    ''' Same pattern again, for the two upcoming-event settings.
    ''' </summary>
    Public Function PostingIsRequireForEvents() As Boolean
        Dim bRequired As Boolean = False
        Dim obj As Object
        obj = GetSocialMediaSettingValue(WC_SocialMediaSetting.SettingNameEnum.TwitterPublishUpcomingEvents)
        If CBool(obj) = True Then
            bRequired = True
        End If
        obj = GetSocialMediaSettingValue(WC_SocialMediaSetting.SettingNameEnum.FacebookPublishUpcomingEvents)
        If CBool(obj) = True Then
            bRequired = True
        End If
        Return bRequired
    End Function

    ''' <summary>
    ''' Single-service version of the check above: only the Twitter news setting is read.
    ''' </summary>
    Public Function PostingIsRequireForNewsArticlesForTwitter() As Boolean
        Dim bRequired As Boolean = False
        Dim obj As Object
        obj = GetSocialMediaSettingValue(WC_SocialMediaSetting.SettingNameEnum.TwitterPublishNews)
        If CBool(obj) = True Then
            bRequired = True
        End If
        Return bRequired
    End Function

    ''' <summary>
    ''' Reads only the Twitter new-member setting.
    ''' </summary>
    Public Function PostingIsRequireForNewMembersForTwitter() As Boolean
        Dim bRequired As Boolean = False
        Dim obj As Object
        obj = GetSocialMediaSettingValue(WC_SocialMediaSetting.SettingNameEnum.TwitterPublishNewMembers)
        If CBool(obj) = True Then
            bRequired = True
        End If
        Return bRequired
    End Function

    ''' <summary>
    ''' Reads only the Twitter upcoming-event setting.
    ''' </summary>
    Public Function PostingIsRequireForEventsForTwitter() As Boolean
        Dim bRequired As Boolean = False
        Dim obj As Object
        obj = GetSocialMediaSettingValue(WC_SocialMediaSetting.SettingNameEnum.TwitterPublishUpcomingEvents)
        If CBool(obj) = True Then
            bRequired = True
        End If
        Return bRequired
    End Function

    ''' <summary>
    ''' Reads only the Facebook news setting.
    ''' </summary>
    Public Function PostingIsRequireForNewsArticlesForFacebook() As Boolean
        Dim bRequired As Boolean = False
        Dim obj As Object
        obj = GetSocialMediaSettingValue(WC_SocialMediaSetting.SettingNameEnum.FacebookPublishNews)
        If CBool(obj) = True Then
            bRequired = True
        End If
        Return bRequired
    End Function

    ''' <summary>
    ''' Reads only the Facebook new-member setting.
    ''' </summary>
    Public Function PostingIsRequireForNewMembersForFacebook() As Boolean
        Dim bRequired As Boolean = False
        Dim obj As Object
        obj = GetSocialMediaSettingValue(WC_SocialMediaSetting.SettingNameEnum.FacebookPublishNewMembers)
        If CBool(obj) = True Then
            bRequired = True
        End If
        Return bRequired
    End Function

    ''' <summary>
    ''' Reads only the Facebook upcoming-event setting.
    ''' </summary>
    Public Function PostingIsRequireForEventsForFacebook() As Boolean
        Dim bRequired As Boolean = False
        Dim obj As Object
        obj = GetSocialMediaSettingValue(WC_SocialMediaSetting.SettingNameEnum.FacebookPublishUpcomingEvents)
        If CBool(obj) = True Then
            bRequired = True
        End If
        Return bRequired
    End Function

    ''' <summary>
    ''' True only when both page name and page ID are non-blank and the username differs from the
    ''' page name after trimming, with a case-sensitive comparison. For example, username "club",
    ''' page name "club news" and page ID "123" give True; a blank page ID gives False. Each
    ''' GetSocialMediaSettingValue call here is a separate full table read.
    ''' </summary>
    Public Function FacebookPostsToAccountSubPage() As Boolean
        Dim bPostsToSubPage As Boolean = False
        ' And, unlike AndAlso, reads both settings even when the page name is blank.
        If Not GetSocialMediaSettingValue(WC_SocialMediaSetting.SettingNameEnum.FacebookPageName).ToString.Trim = "" And
              Not GetSocialMediaSettingValue(WC_SocialMediaSetting.SettingNameEnum.FacebookPageID).ToString.Trim = "" Then
            If Not GetSocialMediaSettingValue(WC_SocialMediaSetting.SettingNameEnum.FacebookUsername).ToString.Trim = GetSocialMediaSettingValue(WC_SocialMediaSetting.SettingNameEnum.FacebookPageName).ToString.Trim Then
                bPostsToSubPage = True
            End If
        End If
        Return bPostsToSubPage
    End Function

    ''' <summary>
    ''' Posts only when at least one new-member setting is on and prompting is off for both
    ''' services. If prompting is on for either service, neither service auto-posts, even one whose
    ''' own prompt setting is off.
    ''' </summary>
    Public Sub AutoPostNewMemberAnnouncementIfNecessary(ByVal ProfileID As Int32)
        If PostingIsRequireForNewMembers() = True Then
            'no prompting has to be required
            If PromptingIsRequiredForTwitterOrFacebook() = False Then
                'if necessary send Auto post for new member to twitter
                Dim objSocialMediaIntegrationManager As New WC_SocialMediaIntegrationManager
                ' Each service's flag is read again, so a service whose new-member setting is off
                ' is skipped even though the combined check passed.
                If CBool(GetSocialMediaSettingValue(WC_SocialMediaSetting.SettingNameEnum.TwitterPublishNewMembers)) = True Then
                    objSocialMediaIntegrationManager.PostNewMemberToTwitter(ProfileID)
                End If
                'if necessary send Auto post for new member to Facebook
                If CBool(GetSocialMediaSettingValue(WC_SocialMediaSetting.SettingNameEnum.FacebookPublishNewMembers)) = True Then
                    objSocialMediaIntegrationManager.PostNewMemberToFacebook(ProfileID)
                End If
            End If
        End If
    End Sub

#End Region

End Class
