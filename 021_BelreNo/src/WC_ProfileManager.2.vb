' Reads and writes profile records in a SQL database through the data object returned by
' InitializeDataAccessLayer, building SQL text by concatenation and passing it to that object's
' execute and reader methods. Most writers take an optional connection and transaction; when a
' connection is supplied the statement joins the caller's unit of work, otherwise Nothing is
' passed and the data layer runs the statement itself. Save and
' CreateNewRelatedProfilesFromProfileWithOrgAndIndData open their own transaction and send each
' profile to Insert, Update or Delete, so the group commits or rolls back together. The
' quick-search methods treat a keyword as a profile ID, a phone number or text, build a WHERE
' clause against Profile_View from that, and return name/value pairs whose value is the profile
' ID.
Partial Public Class WC_ProfileManager
    Inherits WC_DataManagerBase


    ''' <summary>
    ''' Removes a profile and its dependent rows by sending one batch of semicolon-separated DELETE
    ''' statements in a single ExecuteDeleteCommand call. Where a statement finds its rows through
    ''' another table, it comes before that table's own delete: responses and promo-code links
    ''' before EventAttendees and EventSignUps, payments and line items before Invoice, time entries
    ''' before Tasks. If these are reordered, the later subqueries find no parent rows and the child
    ''' rows remain.
    ''' </summary>
    Public Sub Delete(ByVal obj As WelviNo.WC_Profile, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            ' Every statement is keyed on obj.ProfileId, which is an integer written into the SQL
            ' with ToString.
            Dim strSQLDeleteString As String = "Delete From Profile Where ProfileId = " & obj.ProfileId.ToString
            strSQLDeleteString &= "; Delete From AffPro Where ProfileID = " & obj.ProfileId.ToString
            strSQLDeleteString &= "; Delete From Billing Where ProfileID = " & obj.ProfileId.ToString
            strSQLDeleteString &= "; Delete From CommitteeMember Where ProfileID = " & obj.ProfileId.ToString
            strSQLDeleteString &= "; Delete From Contact Where ProfileID = " & obj.ProfileId.ToString
            ' Custom registration responses are reached three ways: through the profile's attendee
            ' rows, through its sign-ups, and directly by ProfileID. The first two depend on
            ' EventAttendees and EventSignUps rows that are deleted further down.
            strSQLDeleteString &= "; Delete From EventCustomRegFieldResponses Where EventCustomRegFieldResponses.AttendeeID in (Select EventAttendees.AttendeeID From EventAttendees Where ProfileID = " & obj.ProfileId.ToString & ")"
            strSQLDeleteString &= "; Delete From EventCustomRegFieldResponses Where EventCustomRegFieldResponses.SignUpID in (Select EventSignUps.EventSignUpID From EventSignUps Where ProfileID = " & obj.ProfileId.ToString & ")"
            strSQLDeleteString &= "; Delete From EventCustomRegFieldResponses Where EventCustomRegFieldResponses.ProfileID = " & obj.ProfileId.ToString
            ' Promo-code link rows are also found through EventSignUps, so this statement must
            ' come before the EventSignUps delete.
            strSQLDeleteString &= "; Delete From EventSignUpEventPricePromoCode Where EventSignUpEventPricePromoCode.EventSignUpID in (Select EventSignUps.EventSignUpID From EventSignUps Where ProfileID = " & obj.ProfileId.ToString & ")"
            strSQLDeleteString &= "; Delete From EventAttendees Where ProfileID = " & obj.ProfileId.ToString
            strSQLDeleteString &= "; Delete From EventSignUps Where ProfileID = " & obj.ProfileId.ToString
            ' Payments are reached through line items joined to the profile's invoices. The next
            ' two statements then delete the line items and the invoices, keeping the
            ' child-to-parent order.
            strSQLDeleteString &= "; Delete From InvoicePayments Where InvoicePayments.InvoiceLineItemID in (Select InvoiceLineItem.LineItemID From InvoiceLineItem Inner Join Invoice on Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum Where Invoice.ProfileID = " & obj.ProfileId.ToString & ")"
            strSQLDeleteString &= "; Delete From InvoiceLineItem Where InvoiceLineItem.InvoiceNum In (Select Invoice.InvoiceNum From Invoice Where Invoice.ProfileID = " & obj.ProfileId.ToString & ")"
            strSQLDeleteString &= "; Delete From Invoice Where ProfileID = " & obj.ProfileId.ToString
            strSQLDeleteString &= "; Delete From Listing Where ProfileID = " & obj.ProfileId.ToString
            strSQLDeleteString &= "; Delete From Member Where ProfileID = " & obj.ProfileId.ToString
            strSQLDeleteString &= "; Delete From MemberActivity Where ProfileID = " & obj.ProfileId.ToString
            strSQLDeleteString &= "; Delete From PaymentHeader Where ProfileID = " & obj.ProfileId.ToString
            strSQLDeleteString &= "; Delete From CertificationActivity WHERE CertificationActivity.ProfileID = " & obj.ProfileId.ToString
            strSQLDeleteString &= "; Delete From ProfileCertificationType WHERE ProfileCertificationType.ProfileID = " & obj.ProfileId.ToString
            strSQLDeleteString &= "; Delete From Profile Where ProfileID = " & obj.ProfileId.ToString
            strSQLDeleteString &= "; Delete From ProfileAddress Where ProfileID = " & obj.ProfileId.ToString
            strSQLDeleteString &= "; Delete From ProfileCustomFields Where ProfileID = " & obj.ProfileId.ToString
            strSQLDeleteString &= "; Delete From ProfileNotes Where ProfileID = " & obj.ProfileId.ToString
            strSQLDeleteString &= "; Delete From ProfilePhone Where ProfileID = " & obj.ProfileId.ToString
            ' Relations are removed in both directions, where the profile is the owner or the
            ' related party, so no relation row refers to the deleted profile.
            strSQLDeleteString &= "; Delete From ProfileRelations Where ProfileID = " & obj.ProfileId.ToString & " OR RelProfileID = " & obj.ProfileId.ToString
            strSQLDeleteString &= "; Delete From ReferralSummary Where ProfileID = " & obj.ProfileId.ToString
            strSQLDeleteString &= "; Delete From SalesOpportunity Where ProfileID = " & obj.ProfileId.ToString
            ' Uses the T-SQL DELETE ... FROM ... JOIN form to remove time entries that belong to
            ' the profile's tasks before the tasks themselves are deleted.
            strSQLDeleteString &= "; Delete From TasksUserTime From TasksUserTime Inner Join Tasks on Tasks.TaskID = TasksUserTime.TaskID Where Tasks.ProfileID = " & obj.ProfileId.ToString
            strSQLDeleteString &= "; Delete From Tasks Where ProfileID = " & obj.ProfileId.ToString
            strSQLDeleteString &= "; DELETE FROM CGIGoCast WHERE ProfileID = " & obj.ProfileId.ToString '2.0.7
            ' Permissions are removed both where the profile holds them and, in the next
            ' statement, where it is their target.
            strSQLDeleteString &= "; DELETE FROM ProfilePermission WHERE ProfileID = " & obj.ProfileId.ToString
            strSQLDeleteString &= "; DELETE FROM ProfilePermission WHERE TargetProfileID = " & obj.ProfileId.ToString

            Dim objData As WC_Data = InitializeDataAccessLayer()
            ' With a caller connection, the batch runs inside the caller's transaction and rolls
            ' back with it.
            If TransactionConnection IsNot Nothing Then
                objData.ExecuteDeleteCommand(strSQLDeleteString, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteDeleteCommand(strSQLDeleteString, Nothing, Nothing)
            End If

            ' An audit record is written only when the shared WC_AuditManager.AuditProfile flag is
            ' set. It is built from the in-memory obj, which still holds the deleted values, and
            ' is tagged with the current application user. It gets the same connection and
            ' transaction, so it joins the caller's unit of work.
            Dim objAuditManager As New WC_AuditManager
            If WC_AuditManager.AuditProfile Then
                objAuditManager.CreateAuditRecordsForDataObject(obj, WelviNo.WC_Audit.AuditActionTypeEnum.Delete, "Profile", "ProfileID", obj.ProfileId, "", WC_ApplicationManager.ApplicationInstance.WC_UserNum, TransactionConnection, TransactionObject)
            End If

            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Loads the profile by ID and deletes it without a caller transaction. The loaded object is
    ''' also the source of the audit record.
    ''' </summary>
    Public Sub DeleteProfile(ByVal ProfileID As Integer)
        Dim objProfile As WelviNo.WC_Profile = GetProfileFromProfileID(ProfileID)
        Delete(objProfile, Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Loads the profile through GetProfile with an empty second argument, clears Inactive and
    ''' writes the whole record back through Update without a transaction.
    ''' </summary>
    Public Shared Sub ActivateProfile(strProfileID As Integer)
        Dim objProfileMgr As New WC_ProfileManager
        Dim objProfile As New WelviNo.WC_Profile
        objProfile = WC_ProfileManager.GetProfile(strProfileID, "")
        objProfile.Inactive = False
        objProfileMgr.Update(objProfile, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Same steps as ActivateProfile but sets Inactive to True, so the profile no longer appears in
    ''' GetAllActiveProfileIDs, which filters on Inactive = 0.
    ''' </summary>
    Public Shared Sub DeActivateProfile(strProfileID As Integer)
        Dim objProfileMgr As New WC_ProfileManager
        Dim objProfile As New WelviNo.WC_Profile
        objProfile = WC_ProfileManager.GetProfile(strProfileID, "")
        objProfile.Inactive = True
        objProfileMgr.Update(objProfile, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Sets the same password on every profile that GetProfileList returns for the email, so all
    ''' profiles that share an address get it. Nothing happens when either the email or the password
    ''' is empty. A non-empty ConnectionString sends both the lookup and the updates to that
    ''' database.
    ''' </summary>
    Public Sub UpdateProfilePasswords(ByVal email As String, ByVal password As String, Optional ByVal ConnectionString As String = "")
        Dim objProfileMgr As New WC_ProfileManager
        Dim colProfiles As New List(Of WelviNo.WC_Profile)

        If email <> "" And password <> "" Then
            colProfiles = objProfileMgr.GetProfileList(email, ConnectionString)
            For Each objProfile In colProfiles
                objProfile.Password = password

                ' A new connection is opened and closed for each profile and passed to Update with
                ' no transaction, so each update stands alone. For example, three matching
                ' profiles open three connections, and a failure on the third leaves the first two
                ' changed.
                If ConnectionString <> "" Then
                    Dim con As New SqlClient.SqlConnection(ConnectionString)
                    con.Open()
                    Update(objProfile, con, Nothing)
                    con.Close()
                    con.Dispose()
                Else
                    Update(objProfile, Nothing, Nothing)
                End If

            Next

        End If
    End Sub

    ''' <summary>
    ''' Sets CustStatus on every listed profile in one UPDATE. The status text goes through
    ''' GetSQLReadyString, and the IDs are joined into a CSV for the IN list. The Finally block
    ''' disposes the data object whether or not the update succeeds.
    ''' </summary>
    Public Sub UpdateProfileStatus(ByVal ProfileIDList As List(Of Integer), ByVal ProfileStatus As String)
        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try
            Dim strSQL As String = "Update Profile set CustStatus = " & objData.GetSQLReadyString(ProfileStatus) & " Where ProfileID in (" & WC_ListHelper.ConvertListOfIntegerToCSV(ProfileIDList) & ")"
            objData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Applies a collection's pending changes in one transaction. Each object goes to Insert,
    ''' Update or Delete according to ObjectCollectionState, all sharing one connection and
    ''' transaction; objects in any other state are skipped. States are reset to Unchanged only
    ''' after Commit, so after a failure each object keeps its state and the collection can be saved
    ''' again.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WelviNo.WC_Profile))

        Dim objData As WC_Data = InitializeDataAccessLayer()
        objData.Connection.Open()
        ' The transaction uses ReadUncommitted isolation, and every Insert, Update and Delete
        ' below runs on this connection and transaction.
        Dim objTransaction As SqlClient.SqlTransaction = objData.Connection.BeginTransaction(System.Data.IsolationLevel.ReadUncommitted)

        Try
            For Each obj In objCollection
                ' A zero ProfileId marks an object as new whatever its state. For example, an
                ' object flagged Modified with ID 0 is sent to Insert, not Update.
                If obj.ProfileId = 0 Then
                    obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If

                Select Case obj.ObjectCollectionState
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, objData.Connection, objTransaction)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, objData.Connection, objTransaction)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, objData.Connection, objTransaction)
                End Select
            Next
            objTransaction.Commit()
            For Each obj In objCollection
                obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' Failures are passed with the exception to WC_SQLTransaction.RollBackTransaction,
            ' which receives both the transaction and the error.
            WC_SQLTransaction.RollBackTransaction(objTransaction, ex)
        Finally
            objData.Dispose()
        End Try

    End Sub

    Public Sub UpdatePartialProfileDataFromJSON(ByVal ProfileID As Integer, ByVal JSONData As String)
        Dim objProfile As WelviNo.WC_Profile = GetProfileFromProfileID(ProfileID)

        objProfile = (WC_JSONUtilities.SetObjectPropertyValuesIfTheyExist(JSONData, objProfile))

    End Sub

    ''' <summary>
    ''' Splits a combined entry into an individual profile and an organization profile, inserts
    ''' them, and links the two when person and organization names are both present. Returns the new
    ''' IDs in insertion order: the individual first, then the organization. TransactionInUse
    ''' decides whether the class's TransactionConnection and TransactionObject are used or a new
    ''' connection and transaction are opened.
    ''' </summary>
    Public Function CreateNewRelatedProfilesFromProfileWithOrgAndIndData(ByVal Profile As WelviNo.WC_Profile) As List(Of Integer)
        Dim ProfileIDs As New List(Of Integer)
        Dim con As SqlClient.SqlConnection = Nothing
        Dim objTransaction As SqlClient.SqlTransaction = Nothing
        Dim hasPrefixLastNameFirstName As Boolean = False
        Dim newOrganizationProfile As New WelviNo.WC_Profile

        Try

            ' The flag is computed up front because the organization branch below blanks LastName
            ' and FirstName on Profile; testing afterwards would never find all three names.
            If Profile.LastName.Trim <> "" And Profile.FirstName.Trim <> "" And Profile.OrgName.Trim <> "" Then
                hasPrefixLastNameFirstName = True
            End If

            ' With no transaction in use, a new connection comes from the data layer and is opened
            ' with a ReadUncommitted transaction.
            If TransactionInUse = False Then
                con = InitializeDataAccessLayer.Connection
                con.Open()
                objTransaction = con.BeginTransaction(System.Data.IsolationLevel.ReadUncommitted)
            Else
                con = TransactionConnection
                objTransaction = TransactionObject
            End If

            If Profile.LastName.Trim <> "" And Profile.FirstName.Trim <> "" Then
                ' Despite its name, this clone becomes the individual's profile: OrgInd is cleared
                ' and OrgName emptied. ASF becomes "Last, First" and ReportName "First Last"; for
                ' example, LastName "Smith" and FirstName "Ann" give "Smith, Ann" and "Ann Smith".
                newOrganizationProfile = WelviNo.WC_DataStructureBase.CloneObject(Profile)
                newOrganizationProfile.OrgInd = False
                newOrganizationProfile.OrgName = ""
                newOrganizationProfile.ASF = newOrganizationProfile.LastName.Trim & ", " & newOrganizationProfile.FirstName.Trim
                newOrganizationProfile.ReportName = (newOrganizationProfile.FirstName.Trim & " " & newOrganizationProfile.LastName.Trim).Trim
                ' ProfileId is read back right after Insert, so the returned ID list relies on
                ' Insert filling it in on the object.
                Insert(newOrganizationProfile, con, objTransaction)
                ProfileIDs.Add(newOrganizationProfile.ProfileId)
            End If

            ' The caller's Profile object is itself changed and inserted as the organization. ASF
            ' and ReportName fall back to OrgName only when blank, and the personal name fields
            ' are cleared.
            If Profile.OrgName.Trim <> "" Then
                Profile.OrgInd = True
                If Profile.ASF.Trim = "" Then
                    Profile.ASF = Profile.OrgName
                End If
                If Profile.ReportName.Trim = "" Then
                    Profile.ReportName = Profile.OrgName
                End If
                Profile.LastName = ""
                Profile.FirstName = ""
                Profile.Prefix = ""
                Profile.Suffix = ""
                Insert(Profile, con, objTransaction)
                ProfileIDs.Add(Profile.ProfileId)
            End If

            ' Two relation rows are inserted. The first goes from the organization to the
            ' individual with the employer type, is marked as the main contact, receives
            ' communication and carries the title. The second goes back from the individual with
            ' the employee type and does not receive communication. Each row copies the inverse
            ' type ID and name from its relation type.
            If hasPrefixLastNameFirstName Then
                Dim objRelation As New WelviNo.WC_ProfileRelation
                Dim objRelationManager As New WC_ProfileRelationManager

                Dim objRelationTypeManager As New WC_RelationTypeManager

                Dim EmployerRelationType As WelviNo.WC_RelationType = objRelationTypeManager.GetEmployerRealtionType()
                Dim EmployeeRelationType As WelviNo.WC_RelationType = objRelationTypeManager.GetEmployeeRealtionType()

                objRelation.ProfileID = Profile.ProfileId
                objRelation.RelProfileID = newOrganizationProfile.ProfileId
                objRelation.RelationTypeID = EmployerRelationType.RelationTypeId
                objRelation.RelationType = EmployerRelationType.RelationType
                objRelation.InvRelationTypeID = EmployerRelationType.InvRelationTypeId
                objRelation.InvRelationType = EmployerRelationType.InvRelationType
                objRelation.ReceivesCommunication = True
                objRelation.MainContact = True
                objRelation.Title = Profile.Title

                objRelation.DateCreated = Date.Now
                objRelation.DateChanged = Date.Now
                objRelationManager.Insert(objRelation, con, objTransaction)

                objRelation = New WelviNo.WC_ProfileRelation
                objRelation.ProfileID = newOrganizationProfile.ProfileId
                objRelation.RelProfileID = Profile.ProfileId
                objRelation.RelationTypeID = EmployeeRelationType.RelationTypeId
                objRelation.RelationType = EmployeeRelationType.RelationType
                objRelation.InvRelationTypeID = EmployeeRelationType.InvRelationTypeId
                objRelation.InvRelationType = EmployeeRelationType.InvRelationType
                objRelation.ReceivesCommunication = False

                objRelation.DateCreated = Date.Now
                objRelation.DateChanged = Date.Now
                objRelationManager.Insert(objRelation, con, objTransaction)

            End If

            ' Both profile inserts and both relation inserts become permanent together at this
            ' commit.
            objTransaction.Commit()
            con.Close()
        Catch ex As Exception
            ' On any error the transaction is rolled back and the connection closed before the
            ' exception is rethrown, so no profile or relation from this call remains.
            objTransaction.Rollback()
            con.Close()
            Throw ex
        End Try

        Return ProfileIDs

    End Function

    ''' <summary>
    ''' Sets NoEmail = 1 for the listed profiles in one UPDATE. An empty list skips the query, so no
    ''' empty IN () list is ever sent.
    ''' </summary>
    Public Sub UpdateDoNoSendEmail(ByVal ProfileIDs As List(Of Integer))
        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try
            If ProfileIDs.Count > 0 Then
                Dim strSQL As String = "Update Profile Set NoEmail = 1 Where ProfileID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False) & ")"
                objData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            End If
        Catch ex As Exception
            Throw ex

        Finally
            objData.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Stores the result of WC_EncryptionManager.EnCryptString for the ID in the EncryptedProfileID
    ''' column, quoting it with WC_Data.GetStringSQLValue. It runs in the caller's transaction when
    ''' a connection is given.
    ''' </summary>
    Public Sub UpdateEncryptedProfileID(ByVal ProfileID As Integer, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try
            Dim EncryptedProfileID As String = WC_EncryptionManager.EnCryptString(ProfileID)

            Dim strSQL As String = "Update Profile Set EncryptedProfileID = " & WC_Data.GetStringSQLValue(EncryptedProfileID) & " Where ProfileID = " & ProfileID.ToString

            If TransactionConnection IsNot Nothing Then
                objData.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            End If

            objData.Dispose()

        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Rejects a blank or whitespace-only password before the data layer is touched. Otherwise it
    ''' writes the value as given, quoted through GetStringSQLValue, optionally inside the caller's
    ''' transaction.
    ''' </summary>
    Public Sub UpdateProfilePassword(ByVal ProfileID As Integer, ByVal Password As String, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        If Password.Trim = "" Then
            Throw New Exception("Password must not be blank")
        End If
        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try
            Dim strSQL As String = "Update Profile Set Password = " & WC_Data.GetStringSQLValue(Password) & " Where ProfileID = " & ProfileID.ToString
            If TransactionConnection IsNot Nothing Then
                objData.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            End If

            objData.Dispose()

        Catch ex As Exception
            Throw ex

        Finally
            objData.Dispose()
        End Try
    End Sub


    ''' <summary>
    ''' Reads every ProfileId from Profile with a data reader, reading column 0 as Int32 and
    ''' skipping null values.
    ''' </summary>
    Public Function GetAllProfileIDs() As List(Of Integer)
        Dim results As New List(Of Integer)
        Dim objData As WC_Data = InitializeDataAccessLayer()
        Try
            Dim strSQL As String = "SELECT ProfileId FROM Profile"

            objData.OpenDataReader(strSQL, CommandType.Text, Nothing)
            Do While (objData.DataReader.Read())

                If Not (objData.DataReader.IsDBNull(0)) Then
                    results.Add(objData.DataReader.GetInt32(0))
                End If

            Loop
        Catch ex As Exception

        End Try

        Return results
    End Function

    ''' <summary>
    ''' Same reader loop as GetAllProfileIDs, limited to rows with Inactive = 0.
    ''' </summary>
    Public Function GetAllActiveProfileIDs() As List(Of Integer)
        Dim results As New List(Of Integer)
        Dim objData As WC_Data = InitializeDataAccessLayer()
        Try
            Dim strSQL As String = "SELECT ProfileId FROM Profile WHERE Inactive = 0"

            objData.OpenDataReader(strSQL, CommandType.Text, Nothing)
            Do While (objData.DataReader.Read())

                If Not (objData.DataReader.IsDBNull(0)) Then
                    results.Add(objData.DataReader.GetInt32(0))
                End If

            Loop
        Catch ex As Exception

        End Try

        Return results
    End Function

    ''' <summary>
    ''' Collects the active IDs first, then loads the full profile objects for them through
    ''' GetProfiles.
    ''' </summary>
    Public Function GetAllActiveProfiles() As List(Of WelviNo.WC_Profile)
        Dim results As New List(Of WelviNo.WC_Profile)
        results = GetProfiles(GetAllActiveProfileIDs())
        Return results
    End Function

    ''' <summary>
    ''' Runs the name/value quick search with no restrictions and returns just the names as a string
    ''' array, or Nothing when there are no matches. The array is declared with upper bound Count,
    ''' so it has Count+1 slots and filling starts at 1; for example, three names give four slots,
    ''' with the names in slots 1 to 3. ShowProfileIDInName keeps its default, so each name ends
    ''' with the ID in parentheses.
    ''' </summary>
    Public Function GetProfileReportNamesKeywordQuickSearchResults(ByVal Keyword As String, ByVal AndWhereClause As String) As Array
        Dim ReportNames As New List(Of WelviNo.WC_NameValue)

        ReportNames = Me.GetProfileKeywordQuickSearchNameValue(Keyword, False, False, False, AndWhereClause)

        If ReportNames.Count > 0 Then
            Dim strReportNames(ReportNames.Count) As String
            Dim index As Integer = 1             'Defaults to zero which cannot be used
            For Each obj In ReportNames
                strReportNames(index) = obj.Name
                index += 1
            Next

            Return strReportNames
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Gets the matching IDs from GetProfileKeywordQuickSearchProfileIDs, then loads either the
    ''' reduced quick-search data set or the full profile list for those IDs.
    ''' </summary>
    Public Function GetProfileKeywordQuickSearchResults(ByVal Keyword As String, Optional ReturnWuickSearchLimitedDataSet As Boolean = False) As List(Of WelviNo.WC_Profile)
        Dim ProfileIDs As List(Of Integer) = Me.GetProfileKeywordQuickSearchProfileIDs(Keyword, False, False, False, "", True)
        Dim profiles As New List(Of WelviNo.WC_Profile)
        Try
            If ReturnWuickSearchLimitedDataSet = True Then
                profiles = Me.GetProfileListForQuickSearch(ProfileIDs, Keyword, "")
            Else
                profiles = Me.GetProfileList(ProfileIDs, "")
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return profiles
    End Function

    ''' <summary>
    ''' Works like GetProfileKeywordQuickSearchNameValue, but text keywords match anywhere in the
    ''' value across more columns, including the address lines and email. Each name is shown as
    ''' "ReportName | Address1, City, State (ID)". A blank keyword returns an empty list without
    ''' opening the data layer.
    ''' </summary>
    Public Function GetProfileKeywordQuickSearchNameValueWithAddressDisplay(ByVal Keyword As String, ByVal RestrictToOrganization As Boolean, ByVal RestrictToActive As Boolean, ByVal RestrictToMember As Boolean, ByVal AndWhereClause As String) As List(Of WelviNo.WC_NameValue)
        Dim objProfiles As New List(Of WelviNo.WC_NameValue)
        Dim objData As WC_Data

        If Keyword.Trim <> "" Then
            objData = InitializeDataAccessLayer()
            Try

                Dim strWhereClause As String = ""

                ' A digits-only keyword is an exact ID match; for example, "1234" gives
                ' Profile_ProfileID = 1234.
                If WC_TextUtilities.IsOnlyNumericCharacters(Keyword) Then
                    strWhereClause = " Where Profile_ProfileID = " & WC_TextUtilities.RemoveNonNumericCharacters(Keyword)
                Else

                    Dim objPhoneUtilities As New WC_PhoneUtilities

                    ' A phone-like keyword is matched against the work and home phone columns,
                    ' using the column expressions and value forms that WC_PhoneUtilities
                    ' produces.
                    If objPhoneUtilities.IsPhoneNumberString(Keyword) = True Then
                        Dim SafeWorkPhoneSQLFieldName As String = objPhoneUtilities.GetSafePhoneSQLFieldName("Profile_WorkPhone")
                        Dim SafeHomePhoneSQLFieldName As String = objPhoneUtilities.GetSafePhoneSQLFieldName("Profile_HomePhone")
                        strWhereClause = " Where (" & SafeWorkPhoneSQLFieldName & " Like '%" & objPhoneUtilities.GetSafePhoneNumberValue(Keyword) & "%' Or " & SafeHomePhoneSQLFieldName & " Like '%" & objPhoneUtilities.GetSafePhoneNumberValue(Keyword) & "%') "
                    Else

                        ' Single quotes are doubled so a name like O'Brien stays inside the SQL
                        ' literal as O''Brien.
                        Dim cleanKeyword As String = Keyword.Replace("'", "''")
                        strWhereClause = " Where (Profile_ASF Like '%" & cleanKeyword & "%' Or Profile_ReportName Like '%" & cleanKeyword & "%' Or Profile_OrgName Like '%" & cleanKeyword & "%' Or Profile_Address1 Like '%" & cleanKeyword & "%' Or Profile_Address2 Like '%" & cleanKeyword & "%' Or Profile_Email Like '%" & cleanKeyword & "%')  "
                    End If

                End If

                ' The extra clause is appended as given inside parentheses. The keyword criteria
                ' are parenthesised too, so their ORs do not escape the later ANDs.
                If AndWhereClause <> "" Then
                    strWhereClause &= " And (" & AndWhereClause & ")"
                End If

                If RestrictToOrganization = True Then
                    strWhereClause &= " And Profile_OrgInd=1 "
                End If

                If RestrictToActive = True Then
                    strWhereClause &= " And Profile_Inactive=0 "
                End If

                If RestrictToMember = True Then
                    strWhereClause &= " And Profile_Member=1 "
                End If

                ' In SQL Server, concatenating with + gives NULL when any part is NULL, so a
                ' profile missing its address, city or state gets a NULL name and the IsDBNull
                ' check skips it. DISTINCT applies to the name and ID pair.
                Dim strSQL As String = "Select Distinct (Profile_ReportName + ' | ' + Profile_Address1 + ', ' + Profile_City + ', ' + Profile_State + ' (' + Cast(Profile_ProfileID As Varchar) + ')') As Name, Profile_ProfileID As ProfileID From Profile_View " & strWhereClause & " Order By Name "
                objData.OpenDataReader(strSQL, CommandType.Text, Nothing)
                Do While (objData.DataReader.Read())
                    If Not (objData.DataReader.IsDBNull(0)) Then
                        If objData.DataReader.GetString(0).Trim <> "" Then
                            Dim objProfile As New WelviNo.WC_NameValue
                            objProfile.Name = objData.DataReader.GetString(0).Trim
                            objProfile.Value = objData.DataReader.GetInt32(1).ToString
                            objProfiles.Add(objProfile)
                        End If
                    End If
                Loop
                objData.CloseDataReader()
            Catch ex As Exception
                Throw ex
            Finally
                objData.Dispose()
            End Try
        End If

        Return objProfiles
    End Function

    ''' <summary>
    ''' Text keywords use a prefix match (keyword%) on ASF, ReportName and DBA. Numeric and phone
    ''' keywords are handled as in the address-display variant. A blank keyword returns an empty
    ''' list without a query.
    ''' </summary>
    Public Function GetProfileKeywordQuickSearchNameValue(ByVal Keyword As String, ByVal RestrictToOrganization As Boolean, ByVal RestrictToActive As Boolean, ByVal RestrictToMember As Boolean, ByVal AndWhereClause As String, Optional ShowProfileIDInName As Boolean = True) As List(Of WelviNo.WC_NameValue)
        Dim objProfiles As New List(Of WelviNo.WC_NameValue)
        Dim objData As WC_Data

        If Keyword.Trim <> "" Then
            objData = InitializeDataAccessLayer()
            Try
                Dim strWhereClause As String = ""

                If WC_TextUtilities.IsOnlyNumericCharacters(Keyword) Then
                    strWhereClause = " Where Profile_ProfileID = " & WC_TextUtilities.RemoveNonNumericCharacters(Keyword)
                Else

                    Dim objPhoneUtilities As New WC_PhoneUtilities

                    If objPhoneUtilities.IsPhoneNumberString(Keyword) = True Then
                        Dim SafeWorkPhoneSQLFieldName As String = objPhoneUtilities.GetSafePhoneSQLFieldName("Profile_WorkPhone")
                        Dim SafeHomePhoneSQLFieldName As String = objPhoneUtilities.GetSafePhoneSQLFieldName("Profile_HomePhone")
                        strWhereClause = " Where (" & SafeWorkPhoneSQLFieldName & " Like '%" & objPhoneUtilities.GetSafePhoneNumberValue(Keyword) & "%' Or " & SafeHomePhoneSQLFieldName & " Like '%" & objPhoneUtilities.GetSafePhoneNumberValue(Keyword) & "%') "
                    Else
                        Keyword.Replace("'", "''")
                        strWhereClause = " Where (Profile_ASF Like '" & Keyword.Replace("'", "''") & "%' OR Profile_ReportName Like '" & Keyword.Replace("'", "''") & "%' OR Profile_DBA Like '" & Keyword.Replace("'", "''") & "%')  "
                    End If

                End If

                If AndWhereClause <> "" Then
                    strWhereClause &= " And (" & AndWhereClause & ")"
                End If

                If RestrictToOrganization = True Then
                    strWhereClause &= " And Profile_OrgInd=1 "
                End If

                If RestrictToActive = True Then
                    strWhereClause &= " And Profile_Inactive=0 "
                End If

                If RestrictToMember = True Then
                    strWhereClause &= " And Profile_Member=1 "
                End If

                Dim strSQL As String = String.Empty
                ' ShowProfileIDInName chooses between "Acme (57)" and just "Acme". Without the ID,
                ' two profiles with the same report name still both appear, because DISTINCT
                ' covers the ID column.
                If ShowProfileIDInName Then
                    strSQL = "Select Distinct (Profile_ReportName + ' (' + Cast(Profile_ProfileID As Varchar) + ')') As Name, Profile_ProfileID As ProfileID From Profile_View " & strWhereClause & " Order By Name "
                Else
                    strSQL = "Select Distinct Profile_ReportName As Name, Profile_ProfileID As ProfileID From Profile_View " & strWhereClause & " Order By Name "
                End If

                objData.OpenDataReader(strSQL, CommandType.Text, Nothing)
                Do While (objData.DataReader.Read())
                    ' Rows whose trimmed name is empty are left out, and the value is the profile
                    ' ID as a string.
                    If objData.DataReader.GetString(0).Trim <> "" Then
                        Dim objProfile As New WelviNo.WC_NameValue
                        objProfile.Name = objData.DataReader.GetString(0).Trim
                        objProfile.Value = objData.DataReader.GetInt32(1).ToString
                        objProfiles.Add(objProfile)
                    End If
                Loop
                objData.CloseDataReader()
            Catch ex As Exception
                Throw ex
            Finally
                objData.Dispose()
            End Try
        End If

        Return objProfiles
    End Function

End Class
