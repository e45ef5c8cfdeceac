' Saves the profile form's edits in one database transaction, then hands follow-up work to a
' background worker. UpdateProfileTable first pushes pending control edits into the datasets and
' snapshots what is about to change: original profile types, original membership levels, changed
' rows, changed emails and ids touched by other tabs. It then writes notes, member records, entity
' data and profile rows on SqlConnection1 under one transaction, and commits or rolls back. After
' that it passes the snapshots to UpdateProfileAsync, which packs them with current form values
' into an ordered list for UpdateProfileDoWork. The flags mbol_Saving, mbol_SaveCanceled and
' mbol_SaveSucceeded report the save's outcome to the rest of the form.
Imports System.ComponentModel
Imports Newtonsoft.Json
Imports BelreNo
Imports WelviNo
Imports TeltaTia

Partial Public Class frmProfilesMain

    Inherits WC_WindowsForm

#Region "Private Variables"

#End Region

#Region "Controls"

#End Region

#Region "Event Handlers"


    ''' <summary>
    ''' When called off the UI thread, this re-invokes itself through SetCursorCallback on the
    ''' form's own thread, so the Cursor property is only assigned on the thread that owns the form.
    ''' </summary>
    Private Sub SetCursor(ByVal curCursor As Cursor)
        If Me.InvokeRequired Then
            Dim d As New SetCursorCallback(AddressOf SetCursor)
            Me.Invoke(d, New Object() {curCursor})
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Clears the cached main-contact profile id whenever relations change, so later code sees 0
    ''' rather than an id that may no longer hold.
    ''' </summary>
    Private Sub ProfileRelationsChanged(sender As Object, e As EventArgs)
        lastMainContactProfileId = 0
    End Sub

    ''' <summary>
    ''' Reads the Member flag of the profile whose id is in txtProfileID. The id is sent as a query
    ''' parameter rather than built into the SQL text, and any exception is rethrown to the caller.
    ''' </summary>
    Private Function CheckIfProfileIsAMember() As Boolean
        Dim blnResult = False
        Dim objConn As SqlClient.SqlConnection
        Dim objCommand As SqlClient.SqlCommand
        Dim objMembershipReader As SqlClient.SqlDataReader

        Try

            objConn = New SqlClient.SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)
            objCommand = New SqlClient.SqlCommand

            objCommand.CommandText = "Select ProfileID, Member From Profile Where ProfileID = @ProfileID"
            objCommand.Parameters.AddWithValue("@ProfileID", txtProfileID.Text)
            objCommand.Connection = objConn

            objConn.Open()

            objMembershipReader = objCommand.ExecuteReader
            ' The loop keeps the flag of the last row read. A ProfileID matching one row yields
            ' that row's flag, and no match leaves blnResult False.
            While objMembershipReader.Read
                blnResult = CBool(objMembershipReader.Item("member"))
            End While
            objMembershipReader.Close()
            objConn.Close()

        Catch ex As Exception
            Throw ex
        End Try

        Return blnResult
    End Function

    ''' <summary>
    ''' Re-runs the profile search on every text change, but only once the form has finished loading
    ''' (mbol_LoadComplete) and only for non-blank text, so assignments made during load do not fire
    ''' queries.
    ''' </summary>
    Private Sub txtSQLText_TextChanged(sender As Object, e As EventArgs) Handles txtSQLText.TextChanged

        Try
            If mbol_LoadComplete Then
                If txtSQLText.Text.Trim <> "" Then
                    GetProfiles(txtSQLText.Text, False, True, 0)
                End If
            End If
        Catch ex As Exception

            ' Failures are recorded through IG_Error with the user, database, form and stack
            ' details, then shown in a message box, so the exception does not escape the event
            ' handler.
            Dim objError As IG_Error

            objError = New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()

            MessageBox.Show(ex.Message & vbCr & vbCr & ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Treats both Nothing and DBNull.Value as missing and returns DefaultValue. Any other value,
    ''' including 0 or an empty string, comes back unchanged. For example, (DBNull.Value, 0) gives 0
    ''' and (5, 0) gives 5.
    ''' </summary>
    Private Function DbNullOrDefault(Value As Object, DefaultValue As Object) As Object
        If Value Is Nothing Then
            Return DefaultValue
        ElseIf IsDBNull(Value) Then
            Return DefaultValue
        Else
            Return Value
        End If
    End Function

#End Region

#Region "Functions"

    ''' <summary>
    ''' Sets mbol_Saving on entry. Afterwards, callers read mbol_SaveCanceled (the user declined a
    ''' type change) and mbol_SaveSucceeded (commit versus rollback). txtProfileID must hold an
    ''' integer, because CInt runs before any Try block.
    ''' </summary>
    Friend Sub UpdateProfileTable()

        mbol_Saving = True
        mbol_SaveCanceled = False
        Dim iProfileID As Integer
        Dim count As Integer = 0
        Dim results As String = ""
        Dim memCount As Integer = 0
        Dim memResults As String = ""
        Dim intUniqueID As Integer = 0
        Dim frmTempEntity As frmProfilesMainEntity

        Dim profileTypes As New Dictionary(Of Integer, Integer)

        iProfileID = CInt(Me.txtProfileID.Text)

        ' EndCurrentEdit pushes values still held by bound controls into the datasets; without it
        ' the HasChanges checks below could miss the field the user is still editing.
        Me.BindingContext(DsProfiles1, "Profile").EndCurrentEdit()
        Me.BindingContext(DsProfileNotes1, "ProfileNotes").EndCurrentEdit()
        Me.BindingContext(DsMember1, "Member").EndCurrentEdit()

        SqlConnection1.Open()

        ' Notes, member, entity and profile writes all share this transaction, so they commit or
        ' roll back together.
        Dim trans As SqlClient.SqlTransaction = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)

        Dim objListProfileUniqueIDs As New List(Of Integer)
        Dim objListProfiles As New List(Of dsProfiles.ProfileRow)
        Dim objListProfilesMoved As New List(Of Integer)
        Dim oldMembershipLevelIds As New Dictionary(Of Integer, Integer)

        Dim objPerfMonList As New List(Of WelviNo.WC_Session_Activity)
        Dim objProfilesUpdateEmails As New List(Of Integer)
        Try

            'Updated (moved) 5/11/2015 because this code was loosing track of changes to the dataset before validating profile type changes
            If _profileTypesSupported Then
                ' Picks rows whose type was originally a non-null, non-zero id and now differs.
                ' The query is deferred and is enumerated at Any and at the For Each. Both run
                ' before any adapter Update, while the Original version still matches the
                ' database.
                Dim changed = From x As dsProfiles.ProfileRow In DsProfiles1.Profile
                              Where Not IsDBNull(x("ProfileTypeId", DataRowVersion.Original)) AndAlso
                              x("ProfileTypeId", DataRowVersion.Original) <> 0 AndAlso
                              x("ProfileTypeId", DataRowVersion.Original) <> x("ProfileTypeId", DataRowVersion.Current)

                ' The warning appears only if a changed row's original type id is in the listed
                ' set. Changes away from other types save without a prompt and are not recorded in
                ' profileTypes.
                If changed.Any(Function(x) {2, 3, 4, 7}.Contains(CInt(x("ProfileTypeId", DataRowVersion.Original)))) Then
                    Dim result = WC_WindowsFormApplication.GetWPFCommandObject.Dialogs_TextBlockMessageYesNoWarning("", $"NOTE: Changing a Profile's Type will result in deleting all data specific to that{vbCrLf}Profile Type, including Number of Units. This actions cannot be undone. Are you{vbCrLf}sure you want to proceed?", "BelbeNix Connect", "Yes, Save Profile", "No, Cancel Changes")
                    ' Any answer other than Yes exits here, skipping both the commit and the
                    ' background step. The Finally block still closes the connection, and closing
                    ' it discards the uncommitted transaction.
                    If result <> MsgBoxResult.Yes Then
                        mbol_LoadComplete = True
                        mbol_Saving = False
                        savedLabel.Text = mstr_Canceled
                        mbol_SaveCanceled = True
                        Exit Sub
                    Else
                        ' profileTypes maps a profile id to its type before the save. For example,
                        ' profile 12 moving from type 3 to type 5 gives the entry 12 -> 3, which
                        ' is handed on as cleanUpProfileTypes.
                        For Each pRow In changed
                            'Use the ProfileTypeId as it exists in the database (prior to actually updating the database)
                            profileTypes.Add(pRow.ProfileId, CInt(pRow("ProfileTypeId", DataRowVersion.Original)))
                        Next
                    End If
                End If
            End If

            'Capture the membership level of each profile as it was before this save
            For Each objRow As dsProfiles.ProfileRow In DsProfiles1.Profile
                ' Added rows have no Original version and null levels are recorded as 0. The empty
                ' Catch means a row whose ProfileID cannot be read gets no entry at all, while a
                ' failure reading its level leaves its entry at 0.
                Try
                    Dim profileId As Integer = CInt(objRow("ProfileID"))
                    oldMembershipLevelIds(profileId) = 0
                    If objRow.HasVersion(DataRowVersion.Original) Then
                        Dim objMemLevId = objRow("MembershipLevelId", DataRowVersion.Original)
                        If Not TypeOf objMemLevId Is DBNull Then
                            oldMembershipLevelIds(profileId) = CInt(objMemLevId)
                        End If
                    End If
                Catch
                End Try
            Next


            If DsProfiles1.HasChanges Then
                ' GetChanges returns copies, so each changed row is looked up by ProfileID to get
                ' the live row in DsProfiles1, which is the one kept in objListProfiles.
                For Each row In DsProfiles1.Profile.GetChanges.Rows
                    Dim modProfile = DsProfiles1.Profile.FindByProfileId(row("ProfileID"))
                    objListProfiles.Add(modProfile)

                    'capture the changed emails
                    If modProfile("Email", DataRowVersion.Original) <> modProfile.Email Then
                        ' Ids whose Email differs from the value originally loaded are collected
                        ' for the background step.
                        objProfilesUpdateEmails.Add(modProfile.ProfileId)
                    End If

                Next
            End If

            ' mobj_WorkingProfileTypes is keyed by strings, and a key that does not parse as an
            ' integer yields 0. An entry counts as changed only when it is a WC_DataStructureBase
            ' reporting at least one property that still needs persisting.
            If Not mobj_WorkingProfileTypes Is Nothing Then
                For Each k In mobj_WorkingProfileTypes.Keys
                    Dim profileKey As Integer = 0
                    Integer.TryParse(k, profileKey)
                    If mobj_WorkingProfileTypes(k) IsNot Nothing AndAlso TypeOf mobj_WorkingProfileTypes(k) Is TeltaTia.WC_DataStructureBase AndAlso
                        DirectCast(mobj_WorkingProfileTypes(k), TeltaTia.WC_DataStructureBase).GetAllObjectPropertiesThatRequireDatabasePersistenceWithChanges(Nothing).Count > 0 Then
                        objListProfilesMoved.Add(profileKey)
                    End If
                Next
            End If

            ' For IsHba associations, ids changed inside the ucHbaProfile tab are added too.
            ' objListProfilesMoved gathers ids from several sources and can hold the same id more
            ' than once.
            If WC_AssociationInfoManager.IsHba Then
                If Me.tpHBA.Controls(0) IsNot Nothing AndAlso
                    TypeOf Me.tpHBA.Controls(0) Is ucHbaProfile Then
                    Dim changedHbaProfileIds = DirectCast(Me.tpHBA.Controls(0), ucHbaProfile).GetChangedProfileIds()
                    If changedHbaProfileIds IsNot Nothing Then objListProfilesMoved.AddRange(changedHbaProfileIds)
                End If

            End If

            ' Each timed section appends a WC_Session_Activity with a start time and later stamps
            ' ActivityEndDate on the list's last entry, which relies on sections not overlapping.
            If mbol_PerfMon Then
                objPerfMonList.Add(New WelviNo.WC_Session_Activity With {.ActivityDate = Date.Now, .ActivityName = "SaveProfileNotes"})
            End If
            If Me.DsProfileNotes1.HasChanges Then
                ' While a local transaction is pending, SqlClient rejects commands on its
                ' connection unless they carry that transaction, so the adapter commands are
                ' enlisted here.
                Me.daProfileNotes.UpdateCommand.Connection = SqlConnection1
                Me.daProfileNotes.UpdateCommand.Transaction = trans
                Me.daProfileNotes.InsertCommand.Transaction = trans

                daProfileNotes.Update(DsProfileNotes1, "ProfileNotes")

            End If

            If mbol_PerfMon Then
                Dim objSessionActivity As WelviNo.WC_Session_Activity = objPerfMonList.Last
                If Not objSessionActivity Is Nothing Then
                    objSessionActivity.ActivityEndDate = Date.Now
                End If
            End If

            If Me.DsMember1.HasChanges Then
                If mbol_PerfMon Then
                    objPerfMonList.Add(New WelviNo.WC_Session_Activity With {.ActivityDate = Date.Now, .ActivityName = "SaveMember"})
                End If
                Dim [dr] As DataRow

                ' Each changed Member row is copied into an IG_Member and written by its own
                ' methods rather than by a data adapter. AcceptChanges then clears the table's
                ' change flags.
                For Each [dr] In DsMember1.Tables("Member").GetChanges().Rows
                    Dim objMemberToUpdate As New IG_Member
                    objMemberToUpdate.ProfileID = CInt(dr("ProfileID"))
                    objMemberToUpdate.DateChanged = Date.Now.ToString


                    'If an Currency gets set to it's default value in the UI
                    ' it comes back as DBNull and that crashes in later code
                    objMemberToUpdate.DuesAmountPerCycle = CDec(Me.DbNullOrDefault(dr("DuesCycleAmount"), 0))
                    objMemberToUpdate.DuesBasePrice = CDec(Me.DbNullOrDefault(dr("DuesBasePrice"), 0))
                    objMemberToUpdate.DuesCalcMonth = CInt(Me.DbNullOrDefault(dr("DuesCalcMonth"), 0))
                    ' DBNull.ToString returns an empty string, so a null DuesCycle reaches
                    ' DbNullOrDefault as "" and passes through as "".
                    objMemberToUpdate.DuesCycle = Me.DbNullOrDefault(dr("DuesCycle").ToString, "")
                    objMemberToUpdate.DuesFlatFee = CDec(Me.DbNullOrDefault(dr("DuesFlatFee"), 0))
                    objMemberToUpdate.DuesType = Me.DbNullOrDefault(dr("DuesType").ToString, "")
                    objMemberToUpdate.Inactive = CBool(Me.DbNullOrDefault(dr("Inactive"), False))
                    objMemberToUpdate.MemberSince = Me.DbNullOrDefault(dr("MemberSince").ToString, Date.Today.ToShortDateString)
                    objMemberToUpdate.MemberSource = Me.DbNullOrDefault(dr("MemberSource").ToString, "")
                    objMemberToUpdate.MemberType = Me.DbNullOrDefault(dr("MemberType").ToString, "")
                    objMemberToUpdate.Notes = Me.DbNullOrDefault(dr("Notes").ToString, "")
                    objMemberToUpdate.YearlyAmount = CDec(Me.DbNullOrDefault(dr("YearlyAmount"), 0))


                    ' Chooses between update and insert by asking whether a member record already
                    ' exists. The check runs inside the same transaction, so it sees rows written
                    ' earlier in this save.
                    If objMemberToUpdate.IsCurrentlyAMember(objMemberToUpdate.ProfileID, SqlConnection1, trans) Then
                        objMemberToUpdate.UpdateMemberRecord(SqlConnection1, trans)
                    Else
                        objMemberToUpdate.InsertMemberRecord(SqlConnection1, trans)
                    End If

                    objListProfilesMoved.Add(objMemberToUpdate.ProfileID)

                    objMemberToUpdate = Nothing

                Next
                DsMember1.Tables("Member").AcceptChanges()
                If mbol_PerfMon Then
                    Dim objSessionActivity As WelviNo.WC_Session_Activity = objPerfMonList.Last
                    If Not objSessionActivity Is Nothing Then
                        objSessionActivity.ActivityEndDate = Date.Now
                    End If
                End If
            End If

            If tpEntity.Controls.Count > 0 Then
                If mbol_PerfMon Then
                    objPerfMonList.Add(New WelviNo.WC_Session_Activity With {.ActivityDate = Date.Now, .ActivityName = "SaveEntities"})
                End If
                ' Entity data lives in a frmProfilesMainEntity hosted as the first control of
                ' tpEntity, which writes through SaveData on the shared connection and
                ' transaction.
                frmTempEntity = CType(Me.tpEntity.Controls(0), frmProfilesMainEntity)
                frmTempEntity.SaveData(SqlConnection1, trans)
                If mbol_PerfMon Then
                    Dim objSessionActivity As WelviNo.WC_Session_Activity = objPerfMonList.Last
                    If Not objSessionActivity Is Nothing Then
                        objSessionActivity.ActivityEndDate = Date.Now
                    End If
                End If
            End If

            If DsProfiles1.HasChanges Then
                'important to verify if the user have protected prospects
                'or else cancel the save operation
                Dim objSetting As New IG_Settings()
                ' Gets the user number that holds prospect protection for this profile. A value of
                ' 0 or less means no protection, and the check is skipped.
                Dim resut = objSetting.GetTheUserWhoHasProspectProtectedRightsToThePassedProfileID(CInt(txtProfileID.Text))
                If resut > 0 Then
                    If resut <> WC_ApplicationManager.ApplicationInstance.WC_UserNum Then
                        'if the current use id is different from the userId which has prospect protection rights
                        'then check fro AssignedTo and Prospect fields and verify that those are not changed,
                        'if changed then reload the profiles

                        If DsProfiles1.Profile(0).HasVersion(DataRowVersion.Original) Then
                            ' Only the first Profile row is compared. If another user changed
                            ' AssignedTo or Prospect, a message is shown, profiles are reloaded
                            ' (discarding the edits) and the method exits without committing.
                            If CInt(DsProfiles1.Profile(0)("AssignedTo", DataRowVersion.Original)) <> CInt(DsProfiles1.Profile(0)("AssignedTo", DataRowVersion.Current)) _
               Or CBool(DsProfiles1.Profile(0)("Prospect", DataRowVersion.Original)) <> CBool(DsProfiles1.Profile(0)("Prospect", DataRowVersion.Current)) Then


                                MessageBox.Show(String.Format("Prospect Protection is enabled and only {0} may change the Assigned To, Member or Prospect fields for this Profile record.", objSetting.UserNameWithProspectProtectionRights), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Me.GetProfiles(Me.txtSQLText.Text, True, True, 0)

                                Exit Sub
                            End If
                        End If
                    End If
                End If
                count = DsProfiles1.Tables("Profile").GetChanges().Rows.Count
                ' A ProfileTypeId of 0 on the first row is turned into NULL before saving.
                If DsProfiles1.Profile(0)("ProfileTypeId").ToString = "0" Then
                    DsProfiles1.Profile(0)("ProfileTypeId") = DBNull.Value
                End If
                Dim objProfile As New IG_Profile
                Dim objUpdateInheritedProfile As New IG_Member

                Dim arInheritFrom As New ArrayList
                Dim arUpdate As New ArrayList
                Dim row As DataRow

                ' For each changed profile, this stamps DateChanged, picks the default phone,
                ' writes child tables through IG_Profile and sets member status. The text returned
                ' by those calls is appended to results and memResults.
                For Each row In DsProfiles1.Tables("Profile").GetChanges.Rows

                    objListProfileUniqueIDs.Add(CInt(row("ProfileID")))
                    objListProfilesMoved.Add(CInt(row("ProfileID")))

                    ' The iterated row is a GetChanges copy, so DateChanged is written to the live
                    ' row found by key. Only that row reaches daProfiles.Update.
                    DsProfiles1.Tables("Profile").Rows.Find(row("ProfileID"))("DateChanged") = Date.Now


                    Dim strPhone As String
                    ' A trimmed PhoneDefault of "Work" selects WorkPhone. Any other value,
                    ' including empty, selects HomePhone.
                    If Trim(row("PhoneDefault").ToString) = "Work" Then
                        strPhone = row("WorkPhone").ToString
                    Else
                        strPhone = row("HomePhone").ToString
                    End If

                    ' One IG_Profile instance is reused for every row; its address fields are
                    ' overwritten on each pass before UpdateProfileChildTables runs.
                    objProfile.Address1 = row("Address1").ToString
                    objProfile.Address2 = row("Address2").ToString
                    objProfile.City = row("City").ToString
                    objProfile.State = row("State").ToString
                    objProfile.Zip = row("Zip").ToString
                    objProfile.ZipExt = row("ZipExt").ToString
                    objProfile.County = row("County").ToString
                    objProfile.Country = row("Country").ToString
                    objProfile.DateChanged = Date.Now.ToString

                    memCount += 1

                    results = results & vbCr & objProfile.UpdateProfileChildTables(CInt(row("ProfileID")), strPhone, SqlConnection1, trans)


                    objUpdateInheritedProfile.ProfileID = CInt(Me.txtProfileID.Text)
                    objUpdateInheritedProfile.DateChanged = Date.Now.ToString
                    objUpdateInheritedProfile.DateCreated = Date.Now.ToString

                    intUniqueID = intUniqueID + 1
                    ' The current Member flag decides whether MakeMemberActive or
                    ' MakeMemberInactive runs for this pass.
                    If CBool(row("Member", DataRowVersion.Current)) Then
                        memResults = memResults & vbCrLf & objUpdateInheritedProfile.MakeMemberActive(SqlConnection1, trans)

                        Try


                            ' A social media post is attempted only on a change from non-member to
                            ' member. Any error is caught and shown here, so it does not roll back
                            ' the save.
                            If row("Member", DataRowVersion.Original) = False AndAlso
                       row("Member", DataRowVersion.Current) = True Then
                                Dim id As Integer = CInt(row("ProfileID", DataRowVersion.Current))
                                WC_WindowsFormApplication.GetWPFCommandObject().SocialMedia_PostNewMemberIfNecessary(id)
                                mbol_OptionForSocialMediaPost = False
                            End If

                        Catch ex As Exception
                            MessageBox.Show("There was error atempting to post to your social media account(s).  " & ex.Message)
                        End Try
                    Else
                        memResults = memResults & vbCrLf & objUpdateInheritedProfile.MakeMemberInactive(SqlConnection1, trans)
                    End If

                    arUpdate.Add(CInt(row("ProfileID")))
                    ' InheritAddressFrom is collected next to the profile id, so that both edited
                    ' profiles and the profiles they inherit from are refreshed after the main
                    ' update.
                    arInheritFrom.Add(CInt(row("InheritAddressFrom")))
                Next

                ' Audit errors are swallowed, so auditing cannot abort the save. The audit must
                ' run before daProfiles.Update, because the adapter accepts the changes and would
                ' leave GetChanges with nothing to audit.
                Try
                    Dim objAudit = New IG_Audit
                    If objAudit.AuditProfile Then objAudit.CreateAuditRecordsForUpdate(DsProfiles1.Tables("Profile").GetChanges, "ProfileID", "Profile", WC_ApplicationManager.ApplicationInstance.WC_UserNum, "", True, SqlConnection1, trans)
                Catch ex As Exception
                End Try

                Me.daProfiles.UpdateCommand.Connection = SqlConnection1
                Me.daProfiles.UpdateCommand.Transaction = trans

                ' Every row with a zero type id, not only the first row, is set to NULL before
                ' writing.
                If _profileTypesSupported Then
                    For Each pRow As DataRow In DsProfiles1.Profile.Select("ProfileTypeId = 0")
                        pRow.Item("ProfileTypeId") = DBNull.Value
                    Next
                End If

                If mbol_PerfMon Then
                    objPerfMonList.Add(New WelviNo.WC_Session_Activity With {.ActivityDate = Date.Now, .ActivityName = "UpdateProfiles"})
                End If
                ' Writes the profile rows. Once this succeeds, the adapter has accepted the
                ' changes and each row's Original version equals its Current version.
                Me.daProfiles.Update(DsProfiles1, "Profile")
                If mbol_PerfMon Then
                    Dim objSessionActivity As WelviNo.WC_Session_Activity = objPerfMonList.Last
                    If Not objSessionActivity Is Nothing Then
                        objSessionActivity.ActivityEndDate = Date.Now
                    End If
                End If

                If mbol_PerfMon Then
                    objPerfMonList.Add(New WelviNo.WC_Session_Activity With {.ActivityDate = Date.Now, .ActivityName = "UpdateIneheritedProfiles"})
                End If
                ' UpdateInhertedProfiles runs in two passes: first for each updated profile id,
                ' then for each InheritAddressFrom id. An id of 0 is skipped in both passes. For
                ' example, arUpdate {12} with arInheritFrom {0} makes one call, for 12.
                Dim i As Integer = 0
                Dim i2 As Integer = 0
                Do Until i > arUpdate.Count - 1
                    If CInt(arUpdate(i)) <> 0 Then

                        objProfile.UpdateInhertedProfiles(CInt(arUpdate(i)), SqlConnection1, trans)

                    End If
                    i = i + 1
                Loop

                Do Until i2 > arInheritFrom.Count - 1
                    If CInt(arInheritFrom(i2)) <> 0 Then

                        objProfile.UpdateInhertedProfiles(CInt(arInheritFrom(i2)), SqlConnection1, trans)

                    End If
                    i2 = i2 + 1
                Loop
                If mbol_PerfMon Then
                    Dim objSessionActivity As WelviNo.WC_Session_Activity = objPerfMonList.Last
                    If Not objSessionActivity Is Nothing Then
                        objSessionActivity.ActivityEndDate = Date.Now
                    End If
                End If

                objProfile = Nothing

            End If

            ' The commit is reached only if every step above succeeded; any exception goes to the
            ' rollback below.
            trans.Commit()
            mbol_SaveSucceeded = True


        Catch ex As Exception
            ' IG_SQLTransaction is given the transaction and the exception, and the failure is
            ' recorded in mbol_SaveSucceeded.
            IG_SQLTransaction.RollBackTransaction(trans, ex)
            mbol_SaveSucceeded = False
        Finally
            ' Runs on every exit, including the early Exit Sub paths, so the connection opened at
            ' the start is always closed.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

        End Try

        ' Runs after a commit or a rollback alike, so the snapshots taken before the save are
        ' passed on even when the save failed.
        UpdateProfileAsync(objListProfiles, objListProfileUniqueIDs, profileTypes, objPerfMonList, objListProfilesMoved, oldMembershipLevelIds, iProfileID, ddProfileType.SelectedValue, objProfilesUpdateEmails)

    End Sub

    ''' <summary>
    ''' Packs the arguments, current address fields and the selected tab's text into one List(Of
    ''' Object) and starts a new BackgroundWorker. UpdateProfileDoWork runs off the UI thread and
    ''' UpdateProfileCompleted follows it. Control values are read here, on the UI thread, before
    ''' the worker starts.
    ''' </summary>
    Public Sub UpdateProfileAsync(objListProfiles As List(Of dsProfiles.ProfileRow), objProfileIDs As List(Of Integer), cleanUpProfileTypes As Dictionary(Of Integer, Integer), sessionActivities As List(Of WelviNo.WC_Session_Activity), changedProfileIds As List(Of Integer), oldMembershipLevelIds As Dictionary(Of Integer, Integer), intCurrentProfileID As Integer, profileTypeSelectedValue As Object, objListProfilesUpdateEmails As List(Of Integer))
        Dim worker = New BackgroundWorker

        AddHandler worker.DoWork, AddressOf UpdateProfileDoWork
        AddHandler worker.RunWorkerCompleted, AddressOf UpdateProfileCompleted

        'Please enter any other parameters in the order that is required in UpdateProfileDoWork
        Dim genericParamConatiner As List(Of Object) = New List(Of Object)
        genericParamConatiner.Add(objListProfiles)
        genericParamConatiner.Add(intCurrentProfileID)
        ' Address values come from the controls as they stand after the save, not from the dataset
        ' rows.
        genericParamConatiner.Add(txtAddress1.Text)
        genericParamConatiner.Add(txtCity.Text)
        genericParamConatiner.Add(ddState.Text)
        genericParamConatiner.Add(txtZip.Text)
        genericParamConatiner.Add(objProfileIDs)
        genericParamConatiner.Add(cleanUpProfileTypes)
        genericParamConatiner.Add(sessionActivities)
        genericParamConatiner.Add(changedProfileIds)
        genericParamConatiner.Add(oldMembershipLevelIds)
        genericParamConatiner.Add(Me.TabControl1.SelectedTab.Text)
        genericParamConatiner.Add(profileTypeSelectedValue)
        genericParamConatiner.Add(objListProfilesUpdateEmails)

        ' A new local worker is created for each save, so two saves in quick succession each get
        ' their own DoWork run.
        worker.RunWorkerAsync(genericParamConatiner)

    End Sub

#End Region

End Class
