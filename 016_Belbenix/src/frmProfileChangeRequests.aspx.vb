' Lets a user approve or reject profile change requests listed in the dgProfileHT grid, then
' refresh the list. ProcessChangeRequests opens the shared SqlConnection1 once and walks the grid
' rows. Each selected row gets its own transaction, in which its ActionCode picks an update (U),
' an insert of a new profile and relation (N), or a relation change (D). Each step runs through
' the IG_* helper classes and stamps the request row's result code. After every selected row,
' cached directory pages for that profile are cleared. The grid is then reloaded according to
' chkAllRequests, which the two checkbox handlers keep mutually exclusive with
' chkIncludeProcessedRequests.
Imports System.Data.SqlClient
Imports Xceed.Grid
Imports BelreNo
Imports WelviNo
Imports TeltaTia
Partial Public Class frmProfileChangeRequests
    Inherits WC_WindowsForm

#Region " SQL Methods and Functions "
    ''' <summary>
    ''' Applies (bolApprove True) or rejects (False) every selected request row. The connection
    ''' stays open for the whole loop, and each selected row runs in a separate transaction on it. A
    ''' failure inside one row's work is handed to IG_SQLTransaction to roll back only that row's
    ''' changes. Rows processed before it stay committed.
    ''' </summary>
    Private Sub ProcessChangeRequests(ByVal bolApprove As Boolean)
        Try
            SqlConnection1.Open()
            Try

                Dim row As Xceed.Grid.DataRow
                For Each row In dgProfileHT.DataRows
                    ' Ends any pending edit on every row, selected or not, so cell values read
                    ' below reflect what the user typed in the grid.
                    row.EndEdit()
                    If row.IsSelected = True Then

                        Dim myTransaction As SqlTransaction
                        ' A transaction is opened for each selected row before any checks. Rows
                        ' that turn out to be already processed or "Current Value" rows still
                        ' commit, with no work done.
                        myTransaction = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)
                        Try
                            ' A non-empty ResultCode marks a request handled earlier. The message
                            ' names the organisation, or else the first and last name joined by a
                            ' space, and the row is left untouched.
                            If row.Cells("ResultCode").Value.ToString.Trim <> "" Then
                                Dim strName As String = ""
                                If row.Cells("OrgName").Value.ToString.Trim <> "" Then
                                    strName = row.Cells("OrgName").Value.ToString
                                Else
                                    strName = row.Cells("FirstName").Value.ToString & " " & row.Cells("LastName").Value.ToString
                                End If
                                MessageBox.Show("The Profile Change Request for " & strName & " has already been processed.  It cannot be processed again.", "Message", MessageBoxButtons.OK)
                            Else                                                            'process only if result code is null - otherwise continue to next record
                                If row.Cells("Descr").Value.ToString = "Current Value" Then      'Do nothing with Current Value
                                Else
                                    If bolApprove = False Then
                                        'delete request

                                        Dim HT As New IG_ProfileHT
                                        ' Rejection only stamps the request's ProfileHT record
                                        ' with result code "D"; no profile, relation or listing
                                        ' data changes.
                                        HT.UpdateProfileHTresultCode(row.Cells("ProfileHTID").Value, "D", SqlConnection1, myTransaction)


                                    Else

                                        'update record
                                        Dim IGProfile As New IG_Profile
                                        Dim IGProfileRelation As New IG_ProfileRelation
                                        Dim IGRelationType As New IG_RelationType
                                        ' These Integer and Boolean assignments rely on implicit
                                        ' conversion of the cell values. A DBNull cell raises an
                                        ' exception here, which the catch below turns into a
                                        ' rollback of this row.
                                        Dim intProfileID As Integer = row.Cells("ProfileID").Value
                                        Dim strName As String = row.Cells("OrgName").Value.ToString
                                        Dim strPrefix As String = row.Cells("Prefix").Value.ToString
                                        Dim strFName As String = row.Cells("FirstName").Value.ToString
                                        Dim strMI As String = row.Cells("MI").Value.ToString
                                        Dim strLName As String = row.Cells("LastName").Value.ToString
                                        Dim strSuffix As String = row.Cells("Suffix").Value.ToString
                                        Dim strReportName As String = row.Cells("ReportName").Value.ToString
                                        Dim strAddress1 As String = row.Cells("Address1").Value.ToString
                                        Dim strAddress2 As String = row.Cells("Address2").Value.ToString
                                        Dim strCity As String = row.Cells("City").Value.ToString
                                        Dim strState As String = row.Cells("State").Value.ToString
                                        Dim strZip As String = row.Cells("Zip").Value.ToString
                                        Dim strZipExt As String = row.Cells("ZipExt").Value.ToString
                                        Dim strCounty As String = row.Cells("County").Value.ToString
                                        Dim strCountry As String = row.Cells("Country").Value.ToString
                                        Dim strWorkPhone As String = row.Cells("WorkPhone").Value.ToString
                                        Dim strExt As String = row.Cells("Ext").Value.ToString
                                        Dim strHomePhone As String = row.Cells("HomePhone").Value.ToString
                                        Dim strPhoneDefault As String = row.Cells("PhoneDefault").Value.ToString
                                        Dim strFax As String = row.Cells("Fax").Value.ToString
                                        Dim strEmail As String = row.Cells("Email").Value.ToString
                                        Dim strWebsite As String = row.Cells("Website").Value.ToString
                                        Dim intFT As Integer = row.Cells("EmployeesFT").Value
                                        Dim intPT As Integer = row.Cells("EmployeesPT").Value
                                        Dim strPreferedContact As String = row.Cells("PreferedContact").Value.ToString

                                        ' The change date is the day of approval, formatted as a
                                        ' short date in the current culture, not the date the
                                        ' request was made.
                                        Dim strLastChangedate As String = DateTime.Now.ToShortDateString
                                        Dim intInheritAddressFrom As Integer = row.Cells("InheritAddressFrom").Value
                                        Dim intProfileHTID As Integer = row.Cells("ProfileHTID").Value
                                        ' The affiliation code comes from a portal config setting
                                        ' only for new (N) and delete (D) requests. For updates
                                        ' (U) an empty string is passed on.
                                        Dim strAffCode As String = ""
                                        If row.Cells("ActionCode").Value.ToString = "N" Then
                                            Dim CSM As New WC_ConfigSettingManager
                                            strAffCode = CSM.GetConfigSetting(26, "", "", WC_ConfigSetting.PortalSettings.NewProfileRequestsAffCode).SettingValue.ToString.Trim
                                        ElseIf row.Cells("ActionCode").Value.ToString = "D" Then
                                            Dim CSM As New WC_ConfigSettingManager
                                            strAffCode = CSM.GetConfigSetting(26, "", "", WC_ConfigSetting.PortalSettings.DeleteProfileRequestsAffCode).SettingValue.ToString.Trim
                                        End If

                                        ' Update path: the web-submitted fields are applied to the
                                        ' existing profile first. Then, if requested, the relation
                                        ' is updated, the request is stamped "A", and listings are
                                        ' refreshed from the same request record, all inside this
                                        ' row's transaction.
                                        If row.Cells("ActionCode").Value.ToString = "U" Then

                                            IGProfile.UpdateProfileChangesFromWeb(SqlConnection1, myTransaction, intProfileID, intProfileHTID, strName, strPrefix, strFName, strMI,
                                                                                 strLName, strSuffix, strReportName, strAddress1, strAddress2, strCity, strState, strZip, strZipExt,
                                                                                 strCounty, strCountry, strWorkPhone, strExt, strHomePhone, strPhoneDefault, strFax, strEmail,
                                                                                 strWebsite, intFT, intPT, strPreferedContact, strLastChangedate, intInheritAddressFrom, strAffCode)

                                            'update relations
                                            If row.Cells("RelationChange").Value Then
                                                Dim intRelationID As Integer = row.Cells("RelationID").Value
                                                ' The request row stores the inverse relation type.
                                                ' GetInvRelationTypeID maps it back to the type ID
                                                ' used for the relation, and GetRelationType turns
                                                ' that ID into its text.
                                                Dim intRelationTypeID As Integer = IGRelationType.GetInvRelationTypeID(row.Cells("InvRelationTypeID").Value)
                                                Dim strRelationType As String = IGRelationType.GetRelationType(intRelationTypeID)
                                                Dim strTitle As String = row.Cells("Title").Value.ToString
                                                Dim intProfileRelationProfileID As Integer = row.Cells("RelProfileID").Value
                                                Dim intRelationOwnerProfileID As Integer = row.Cells("ProfileID").Value
                                                Dim bolIsMainContact As Boolean = row.Cells("MainContact").Value
                                                Dim bolIsReceivesCommunication As Boolean = row.Cells("ReceivesCommunication").Value

                                                IGProfileRelation.UpdateProfileRelation(intRelationID, intRelationTypeID, strRelationType, strTitle, intProfileRelationProfileID, intRelationOwnerProfileID, bolIsMainContact, bolIsReceivesCommunication, "", Nothing, False)
                                            End If

                                            'update profileHT record with any new info (e.g. ProfileID if we didn't have one)
                                            Dim HT As New IG_ProfileHT
                                            HT.UpdateProfileHTresultCode(row.Cells("ProfileHTID").Value, "A", SqlConnection1, myTransaction)

                                            'update Listings
                                            Dim Listing As New IG_Listing
                                            Listing.UpdateListingsFromProfileChangeRequests(row.Cells("ProfileID").Value, row.Cells("ProfileHTID").Value, SqlConnection1, myTransaction)

                                        End If


                                        ' New-profile path: the profile is always created as an
                                        ' individual (OrgInd 0). The ASF value is "LastName,
                                        ' FirstName", so LName "Doe" and FName "Jan" give "Doe,
                                        ' Jan".
                                        If row.Cells("ActionCode").Value.ToString = "N" Then
                                            'no existing profile in db, but we have an updated profile from web site.  Insert it.

                                            IGProfile.OrgInd = 0
                                            IGProfile.Prefix = strPrefix
                                            IGProfile.FName = strFName
                                            IGProfile.MI = strMI
                                            IGProfile.LName = strLName
                                            IGProfile.Suffix = strSuffix
                                            IGProfile.ASF = strLName & ", " & strFName
                                            IGProfile.ReportName = strReportName
                                            IGProfile.Address1 = strAddress1
                                            IGProfile.Address2 = strAddress2
                                            IGProfile.City = strCity
                                            IGProfile.State = strState
                                            IGProfile.Zip = strZip
                                            IGProfile.ZipExt = strZipExt
                                            IGProfile.County = strCounty
                                            IGProfile.Country = strCountry
                                            IGProfile.Email = strEmail
                                            IGProfile.Website = strWebsite
                                            IGProfile.WorkPhone = strWorkPhone
                                            IGProfile.HomePhone = strHomePhone
                                            IGProfile.Ext = strExt
                                            IGProfile.PhoneDefault = strPhoneDefault
                                            IGProfile.Title = ""
                                            IGProfile.DateCreated = DateTime.Now.ToString
                                            IGProfile.DateChanged = DateTime.Now.ToString
                                            IGProfile.Fax = strFax
                                            IGProfile.InheritAddressFrom = intInheritAddressFrom
                                            ' Must run before the relation is built, because
                                            ' RelProfileID below is read back from
                                            ' IGProfile.ProfileID after this insert.
                                            IGProfile.InsertProfileRecord(SqlConnection1, myTransaction, strAffCode)

                                            'insert Relation
                                            IGProfileRelation.ProfileID = row.Cells("RelProfileID").Value
                                            ' The relation is owned by the profile in the
                                            ' request's RelProfileID cell and points at the newly
                                            ' inserted profile. The inverse type is copied
                                            ' straight from the row.
                                            IGProfileRelation.RelationTypeID = IGRelationType.GetInvRelationTypeID(row.Cells("InvRelationTypeID").Value)
                                            IGProfileRelation.RelationType = IGRelationType.GetRelationType(IGProfileRelation.InvRelationTypeID)
                                            IGProfileRelation.RelProfileID = IGProfile.ProfileID
                                            IGProfileRelation.InvRelationTypeID = row.Cells("InvRelationTypeID").Value
                                            IGProfileRelation.InvRelationType = IGRelationType.GetRelationType(row.Cells("InvRelationTypeID").Value)
                                            IGProfileRelation.DateCreated = DateTime.Now.ToString
                                            IGProfileRelation.DateChanged = DateTime.Now.ToString
                                            ' The grid's Boolean cells are stored as 1/0 flags on
                                            ' the relation object.
                                            If row.Cells("MainContact").Value Then
                                                IGProfileRelation.MainContact = 1
                                            Else
                                                IGProfileRelation.MainContact = 0
                                            End If
                                            If row.Cells("ReceivesCommunication").Value Then
                                                IGProfileRelation.ReceviesCommunication = 1
                                            Else
                                                IGProfileRelation.ReceviesCommunication = 0
                                            End If
                                            IGProfileRelation.Title = row.Cells("Title").Value.ToString
                                            IGProfileRelation.InsertProfileRelation(Nothing, Nothing)


                                            'update profileHT record with any new info (e.g. ProfileID if we didn't have one)
                                            Dim HT As New IG_ProfileHT
                                            ' Marks this request approved once the profile and its
                                            ' relation have been inserted.
                                            HT.UpdateProfileHTresultCode(row.Cells("ProfileHTID").Value, "A", SqlConnection1, myTransaction)

                                        End If
                                        ' Delete path: the profile fields are applied exactly as
                                        ' in the update path. The relation is then rewritten using
                                        ' the type currently chosen in ddRelationType rather than
                                        ' a value from the row, and the request is stamped "A".
                                        If row.Cells("ActionCode").Value.ToString = "D" Then
                                            'delete relation

                                            IGProfile.UpdateProfileChangesFromWeb(SqlConnection1, myTransaction, intProfileID, intProfileHTID, strName, strPrefix, strFName, strMI,
                                                                                strLName, strSuffix, strReportName, strAddress1, strAddress2, strCity, strState, strZip, strZipExt,
                                                                                strCounty, strCountry, strWorkPhone, strExt, strHomePhone, strPhoneDefault, strFax, strEmail,
                                                                                strWebsite, intFT, intPT, strPreferedContact, strLastChangedate, intInheritAddressFrom, strAffCode)
                                            Dim intRelationID As Integer = row.Cells("RelationID").Value
                                            Dim intRelationTypeID As Integer = IGRelationType.GetInvRelationTypeID(ddRelationType.SelectedValue)
                                            Dim strRelationType As String = IGRelationType.GetRelationType(intRelationTypeID)
                                            Dim strTitle As String = row.Cells("Title").Value.ToString
                                            Dim intProfileRelationProfileID As Integer = row.Cells("RelProfileID").Value
                                            Dim intRelationOwnerProfileID As Integer = row.Cells("ProfileID").Value
                                            Dim strMainContact As String = False
                                            Dim strRecCom As String = False

                                            IGProfileRelation.UpdateProfileRelation(intRelationID, intRelationTypeID, strRelationType, strTitle, intProfileRelationProfileID, intRelationOwnerProfileID, 0, strMainContact, strRecCom, Nothing, False)

                                            'update profileHT record with any new info (e.g. ProfileID if we didn't have one)
                                            Dim HT As New IG_ProfileHT
                                            HT.UpdateProfileHTresultCode(row.Cells("ProfileHTID").Value, "A", SqlConnection1, myTransaction)


                                        End If

                                        ' Runs for both U and N requests after their branch. It
                                        ' uses the request row's ProfileID cell, not the ID
                                        ' assigned by the insert above.
                                        If row.Cells("ActionCode").Value.ToString <> "D" Then   'have to handle deletes differently or have refererial integrity issue
                                            'update aff codes
                                            Dim AffCode As New IG_ProfileAffCode
                                            AffCode.UpdateAffCodesFromProfileWebChangeRequests(row.Cells("ProfileID").Value, row.Cells("ProfileHTID").Value)
                                        End If
                                    End If
                                End If
                            End If
                            ' Reached for every selected row whose work did not throw, including
                            ' skipped ones.
                            myTransaction.Commit()
                        Catch ex As Exception
                            ' Any exception from this row's work lands here, so the rollback
                            ' covers only the current row's transaction.
                            IG_SQLTransaction.RollBackTransaction(myTransaction, ex)
                        End Try

                        ' clear any cached information that has changed. Pages can exist for the profile again
                        ' either from viewing the profile or searching or whatever has caused the profile page to be cached.
                        ' Requirement is to clear all cached profile lists that contain the profile after updating the profile.
                        Dim wcDirectoryManager As New WC_DirectoryManager
                        ' Runs for each selected row after its commit or rollback, including
                        ' rejected, skipped and failed rows. The single ProfileID is wrapped into
                        ' a one-element list for the cache call.
                        wcDirectoryManager.ClearDirectoryPagesCacheForProfileListFireAndForget(WC_ListHelper.ConvertIntegerToListOfInteger(row.Cells("ProfileID").Value))

                    End If

                Next

                ' Shown once after the loop, whatever number of rows was selected or succeeded.
                MessageBox.Show("All valid selected Profile Changes have been saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As System.Exception
                Throw ex
            Finally
                ' Closed here so the reload below starts from a closed connection.
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If
            End Try
            ' Reloads the grid, passing the current state of chkAllRequests so the same set of
            ' requests is shown after processing.
            If chkAllRequests.Checked = True Then
                GetProfileChangeRequests(True)
            Else
                GetProfileChangeRequests(False)
            End If
        Catch ex As System.Exception
            Throw ex
        Finally
            ' Closes the connection again if the reload or an exception left it open.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try




    End Sub


#End Region

#Region " Control Event Procedures "

    ''' <summary>
    ''' Exports dgProfileHT through IG_ExcelExport, with its rows as currently loaded.
    ''' </summary>
    Private Sub cmdExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelExport.Click
        Dim e2e As New IG_ExcelExport
        e2e.CreateExcelFileFromXceedGrid(dgProfileHT)
        e2e = Nothing
    End Sub
    Private Sub chkAllRequests_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllRequests.CheckedChanged
        ' Checking this box clears chkIncludeProcessedRequests, and that box's handler does the
        ' reverse. Unchecking either changes nothing, so both may end up off, but never both on.
        If chkAllRequests.Checked = True Then
            'want to show other profiles 
            chkIncludeProcessedRequests.Checked = False
        End If
    End Sub
    Private Sub chkIncludeProcessedRequests_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIncludeProcessedRequests.CheckedChanged
        ' Mirror of chkAllRequests_CheckedChanged. Setting the other box's Checked raises its
        ' handler too, which stops because that box is now unchecked.
        If chkIncludeProcessedRequests.Checked = True Then
            chkAllRequests.Checked = False
        End If
    End Sub

#End Region

End Class
