' Backs the profile form's membership features. It queues save-timing records for background
' storage, runs the drop-member and add-a-member flows, and sets the membership indicator's icon
' colour and level text. It also loads member types into the dropdown, keeps a cached list of
' membership levels, and shows or hides tabs and fields according to configuration. Several
' helpers share one BackgroundWorker pattern: slow work runs in DoWork off the UI thread, and the
' Completed handler touches the controls, swallows errors and disposes the worker. Shared state
' includes txtProfileID, chkMember, DsProfileStatus1, DsProfiles1 and the _membershipLevels cache.
#Region " Namespace Imports "

Imports System.Threading
Imports System.Text
Imports System.Drawing.Color
Imports System.Drawing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports Belbenix.Twitter
Imports TwitterVB2
Imports OAuth
Imports System.Data.SqlClient
Imports Xceed.Ftp
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Web
Imports Belbenix.MembershipLevel
Imports Belbenix.MembershipLevel.ucOrgIndMemberIndicator
Imports SyvaLio
Imports TeltaTia
Imports WelviNo
Imports BelreNo
Imports System.Collections.Generic

#End Region

Partial Public Class frmProfilesMain
    Inherits WC_WindowsForm

#Region " Async Record Session Activity "

    ''' <summary>
    ''' Completion handler that does nothing except dispose the finished BackgroundWorker in
    ''' Finally; any error thrown while disposing is swallowed.
    ''' </summary>
    Private Sub RecordsSessionActivityCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        Try
        Catch ex As Exception
            '' do nothing; fail silently,  no breaking of current functionality
        Finally
            If sender IsNot Nothing AndAlso TypeOf (sender) Is System.ComponentModel.BackgroundWorker Then
                Try
                    DirectCast(sender, System.ComponentModel.BackgroundWorker).Dispose()
                Catch ex As Exception

                End Try

            End If
        End Try
    End Sub
    ''' <summary>
    ''' Fire-and-forget: the caller gets no result or error, and the list is handed to the worker as
    ''' its argument.
    ''' </summary>
    Private Sub RecordPerformanceActivityAsync(sessionActivities As List(Of WelviNo.WC_Session_Activity))
        ' Not worried about finding out when it completes...but will use this structure just in case
        ' ... for sanity and support and consitency reasons :-)
        Dim bg As New System.ComponentModel.BackgroundWorker()
        AddHandler bg.DoWork, AddressOf RecordPerformanceActivityDoWork
        AddHandler bg.RunWorkerCompleted, AddressOf RecordPerformanceActivityCompleted
        ' The list arrives in DoWork as e.Argument and is changed on the worker thread, so the
        ' caller should not keep using or editing it afterwards.
        bg.RunWorkerAsync(sessionActivities)
    End Sub
    ''' <summary>
    ''' Runs on the worker thread: it stamps every record, then saves the whole list in one call.
    ''' Any exception is discarded, so the completion handler never sees an error.
    ''' </summary>
    Private Sub RecordPerformanceActivityDoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ' e.Argument is typed Object; this assignment relies on implicit conversion back to the
        ' list.
        Dim items As List(Of WelviNo.WC_Session_Activity) = e.Argument
        Try
            Dim recorder As New WC_Session_ActivityManager
            For Each record As WelviNo.WC_Session_Activity In items
                record.ActivityType = "SmartClient"
                ' Prefixes the existing name, e.g. an activity named "Validate" is saved as
                ' "frmProfilesMain.Save.Validate".
                record.ActivityName = "frmProfilesMain.Save." & record.ActivityName
                ' The session ID is read from the module-level value at save time, not at the
                ' moment the list was queued.
                record.SessionID = Module1.sint_WC_SessionID
            Next
            recorder.Save(items)

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same dispose-only completion pattern as RecordsSessionActivityCompleted, used by
    ''' RecordPerformanceActivityAsync.
    ''' </summary>
    Private Sub RecordPerformanceActivityCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        Try
        Catch ex As Exception
            '' do nothing; fail silently,  no breaking of current functionality
        Finally
            If sender IsNot Nothing AndAlso TypeOf (sender) Is System.ComponentModel.BackgroundWorker Then
                Try
                    DirectCast(sender, System.ComponentModel.BackgroundWorker).Dispose()
                Catch ex As Exception

                End Try

            End If
        End Try
    End Sub

#End Region

#Region "Add/Drop"

    ''' <summary>
    ''' Picks between two flows. If drop-member is configured, it confirms and then either unchecks
    ''' chkMember or calls the web API to drop the member. Otherwise it explains that dropping is
    ''' not configured and lets the user uncheck the box by hand.
    ''' </summary>
    Public Sub DropMemberProcessOrCheckMemberCheckboxAsNecessary()
        Dim isDropMemberConfigured As Boolean = False
        Try
            Dim configSettingManager As New WC_ConfigSettingManager
            ' SettingValue is converted implicitly to Boolean. A failed lookup or an unconvertible
            ' value is swallowed, which leaves the flag False and routes to the not-configured
            ' dialog.
            isDropMemberConfigured = configSettingManager.GetConfigSetting(WC_ConfigSetting.SettingGroupEnum.Membership, "", "",
                                                                           WC_ConfigSetting.MembershipSettings.DropMemberActivityTypeID).SettingValue
        Catch

        End Try
        If isDropMemberConfigured Then
            '' proceed
            Dim mdc As New frmMemberDropConfirm
            mdc.StartPosition = FormStartPosition.CenterParent
            Dim result As DialogResult = mdc.ShowDialog(Me)
            If result = Windows.Forms.DialogResult.OK Then
                ' DropManually only unchecks the box, leaving the actual change to the normal
                ' save; the other branch performs the drop straight away on the server.
                If mdc.DropManually Then
                    '' uncheck the member checkbox
                    chkMember.Checked = False
                Else
                    '' drop member
                    Me.Cursor = Cursors.WaitCursor
                    Try
                        ' CInt throws on an empty or non-numeric ID; the Catch below logs the
                        ' error and shows it.
                        Dim profileId As Integer = CInt(Me.txtProfileID.Text)
                        Dim client As New WebAPIClient
                        Dim r As TeltaTia.Profile.WC_DropMemberResult = client.Membership.DropMember(profileId, mdc.DropActivityTypeID, Nothing)

                        '' display result
                        Dim rstr As New StringBuilder
                        ' The title starts as the failure text and is replaced only when r.Success
                        ' is true.
                        Dim title As String = "Drop Failed"
                        Dim icon As MessageBoxIcon = MessageBoxIcon.None
                        If r.Success Then
                            rstr.AppendLine("Member Dropped.")
                            title = "Member Dropped"
                        End If
                        ' With no result messages the icon stays None. On success the body is just
                        ' "Member Dropped."; on failure the body is empty under the "Drop Failed"
                        ' title.
                        If r.ResultMessages IsNot Nothing AndAlso r.ResultMessages.Any Then
                            For Each message In r.ResultMessages
                                rstr.AppendLine(message.Message)
                            Next
                            ' Max takes the message type with the greatest underlying enum value,
                            ' so one value decides the icon for the whole list. A type matching
                            ' none of the three cases leaves the icon at None.
                            Select Case r.ResultMessages.Max(Function(x) x.MessageType)
                                Case Profile.ResultMessageTypeEnum.Message
                                    icon = MessageBoxIcon.Information
                                Case Profile.ResultMessageTypeEnum.Warning
                                    icon = MessageBoxIcon.Warning
                                Case Profile.ResultMessageTypeEnum.Error_Severity
                                    icon = MessageBoxIcon.Error
                            End Select
                        End If
                        MessageBox.Show(rstr.ToString, title, MessageBoxButtons.OK, icon)

                        ' Asks the WPF command object to view the profile again after the message,
                        ' whether or not the drop succeeded.
                        WC_WindowsFormApplication.GetWPFCommandObject().Profile_ViewProfile(profileId)
                    Catch ex As Exception
                        ' Builds an error record with the time, user, database, message, stack
                        ' trace and form name; the inner exception is added only when present.
                        Dim errorLog As New Belbenix.IG_Error
                        errorLog.ErrorDate = Date.Now.ToString
                        errorLog.UserName = WC_Core.WC_ApplicationManager.ApplicationInstance.WC_Username
                        errorLog.DBName = WC_Core.WC_ApplicationManager.ApplicationInstance.InitialCatalog
                        errorLog.StackTrace = ex.StackTrace
                        errorLog.ErrorMessage = ex.Message
                        If ex.InnerException IsNot Nothing Then
                            errorLog.InnerException = ex.InnerException.ToString
                        End If
                        errorLog.FormName = Me.Name

                        errorLog.RecordError()

                        ' GetBaseException gives the innermost exception, and ToString includes
                        ' its stack trace in the message box.
                        Dim s As String = ex.GetBaseException().ToString
                        MessageBox.Show(s, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Finally
                        ' Restores the cursor on the success path and the error path alike.
                        Me.Cursor = Cursors.Default
                    End Try
                End If
            Else
                '' take no action
                Exit Sub
            End If

        Else
            '' drop member is not configured
            '' inform the user, allow the user to manually drop the member by unchecking the member checkbox
            Dim dmnc As New frmMemberDropNotConfigured
            ' In the not-configured path, OK unchecks chkMember so the member can be dropped by
            ' hand; any other result leaves the checkbox alone.
            dmnc.StartPosition = FormStartPosition.CenterParent
            Dim result As DialogResult = dmnc.ShowDialog(Me)
            If result = Windows.Forms.DialogResult.OK Then
                ' uncheck the member checkbox
                chkMember.Checked = False
            Else
                '' take no action
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Starts the external "Add a Member" process for the current profile, then covers this form
    ''' with an overlay until the user confirms that the process is finished.
    ''' </summary>
    Public Sub LaunchAddAMember()
        ' CInt throws when the ID box is empty or non-numeric; nothing here catches it, so it goes
        ' to the caller.
        Dim profileId As Integer = CInt(Me.txtProfileID.Text)
        WC_WindowsFormApplication.GetWPFCommandObject().Profile_AddAMember(profileId)

        Dim addAMemberOl As New ucOverlayDialogue
        addAMemberOl.Message = $"""Add a Member"" was launched.{vbCrLf}Editing the profile in 2 places will cause concurency violation errors.{vbCrLf}Press ""OK"" when the ""Add a Member"" process is complete."
        addAMemberOl.AutoSize = True
        ' Fill docking plus BringToFront makes the overlay cover the form's controls, which stops
        ' the profile being edited here while the other process runs.
        addAMemberOl.Dock = DockStyle.Fill
        AddHandler addAMemberOl.Closed, AddressOf HandleAddAMemberOverlayClosed
        Me.Controls.Add(addAMemberOl)
        addAMemberOl.BringToFront()
    End Sub
    ''' <summary>
    ''' Unhooks the handler and removes the overlay; failures in that step are ignored. It then asks
    ''' to view the profile again so that whatever "Add a Member" changed is shown.
    ''' </summary>
    Private Sub HandleAddAMemberOverlayClosed(ByVal overlay As ucOverlayDialogue)
        Try
            RemoveHandler overlay.Closed, AddressOf HandleAddAMemberOverlayClosed
            Me.Controls.Remove(overlay)
        Catch

        End Try
        Dim profileId As Integer = CInt(Me.txtProfileID.Text)
        WC_WindowsFormApplication.GetWPFCommandObject().Profile_ViewProfile(profileId)
    End Sub

#End Region

#Region "Membership Level Indicator"

    ''' <summary>
    ''' Returns Red unless a matching MemberType row sets a colour flag. Flags are tested in the
    ''' order Blue, Green, Purple, Yellow, so a row with both Green and Yellow true gives Green. No
    ''' matching profile, or no matching row, also gives Red.
    ''' </summary>
    Private Function GetMemberIconColor(profileID As Integer) As Belbenix.ucOrgIndMemberIndicator.IconColor
        Dim MemberIconColor As Belbenix.ucOrgIndMemberIndicator.IconColor = Belbenix.ucOrgIndMemberIndicator.IconColor.Red
        Dim dtData As New WC_Data("")
        Dim parameters As New List(Of SqlParameter) From {New SqlParameter("@ProfileID", profileID)}
        ' The profile ID is passed as a parameter, not concatenated into the SQL. The WHERE on
        ' Profile keeps only rows where the left join found a profile.
        Dim rMemberType As SqlDataReader = dtData.OpenDataReader("Select Top 1 * From MemberType Left Outer Join Profile On MemberType.MemberType = Profile.CustStatus Where Profile.ProfileID = @ProfileID", CommandType.Text, parameters)
        Do While rMemberType.Read
            ' CBool on a NULL flag column throws, and the exception goes to the caller.
            If CBool(rMemberType("MemberIconBlue")) Then
                MemberIconColor = Belbenix.ucOrgIndMemberIndicator.IconColor.Blue
            ElseIf CBool(rMemberType("MemberIconGreen")) Then
                MemberIconColor = Belbenix.ucOrgIndMemberIndicator.IconColor.Green
            ElseIf CBool(rMemberType("MemberIconPurple")) Then
                MemberIconColor = Belbenix.ucOrgIndMemberIndicator.IconColor.Purple
            ElseIf CBool(rMemberType("MemberIconYellow")) Then
                MemberIconColor = Belbenix.ucOrgIndMemberIndicator.IconColor.Yellow
            Else
                MemberIconColor = Belbenix.ucOrgIndMemberIndicator.IconColor.Red
            End If
        Loop
        ' Closes the reader before disposing the data object that opened it.
        dtData.CloseDataReader()
        dtData.Dispose()
        Return MemberIconColor
    End Function
    ''' <summary>
    ''' An explicit ID greater than 0 wins; otherwise the text box ID is used. When neither is
    ''' available, the icon colour is left as it was.
    ''' </summary>
    Private Sub UpdateMembershipLevelIndicator(Optional selectedProfileID As Integer = 0)
        If selectedProfileID > 0 Then
            Me.membershipLevelIndicator.SelectedIconColor = GetMemberIconColor(selectedProfileID)
        ElseIf Me.txtProfileID.Text <> "" Then
            Me.membershipLevelIndicator.SelectedIconColor = GetMemberIconColor(CInt(Me.txtProfileID.Text))
        End If
        Me.membershipLevelIndicator.Member = Me.chkMember.Checked
        If Not Me.chkMember.Checked Then
            Me.membershipLevelIndicator.Text = ""
        End If
        Me.membershipLevelIndicator.OrgInd = Me.rdoOrg.Checked
        ' Runs last so the level text matches the Member flag that was just set.
        UpdateMembershipLevelTextOnIndicator()
    End Sub
    ''' <summary>
    ''' Without level management the text is simply "Member" or empty. With it, the text is the name
    ''' of the MembershipLevelId on the current bound Profile row, looked up in the cached
    ''' _membershipLevels list.
    ''' </summary>
    Private Sub UpdateMembershipLevelTextOnIndicator()
        If Not _hasMembershipLevelManagement Then
            Me.membershipLevelIndicator.Text = If(Me.chkMember.Checked, "Member", "")
        Else
            If Not Me.chkMember.Checked Then
                Me.membershipLevelIndicator.Text = ""
            Else
                Dim row As Integer = Me.BindingContext(Me.DsProfiles1, "Profile").Position
                ' Position is negative when the binding has no current row; in that case the text
                ' is left unchanged.
                If row < 0 Then Exit Sub

                Dim selectedMembershipLevel As Object = Me.DsProfiles1.Tables("Profile").Rows(row).Item("MembershipLevelId")
                If TypeOf selectedMembershipLevel Is DBNull Then
                    Me.membershipLevelIndicator.Text = ""
                Else
                    Dim mm As Integer = CInt(selectedMembershipLevel)
                    ' An ID of 0 or less means no level, which matches the blank entry with ID 0
                    ' that GetMembershipLevels puts in the dropdown.
                    If mm <= 0 Then
                        Me.membershipLevelIndicator.Text = ""
                    Else
                        ' If the cache has not been loaded yet, or the ID is not in it, the
                        ' previous text stays in place.
                        If Me._membershipLevels Is Nothing Then Exit Sub
                        Dim sele As WC_MembershipLevel = Me._membershipLevels.FirstOrDefault(Function(ff) ff.MembershipLevelId = mm)
                        If sele IsNot Nothing Then
                            Me.membershipLevelIndicator.Text = sele.Name
                        End If

                    End If
                End If
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' will select from cache if there
    ''' will go to server to get the member types
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GetProfileStatus()
        ' Synchronous version of GetProfileStatusAsync. It queries the server only when the
        ' member-type table is empty, and it always tries to select the current profile's status.
        Try
            If DsProfileStatus1.Tables(0).Rows.Count = 0 Then
                DsProfileStatus1.Clear()
                ' A blank row with ID 0 is added before filling, so the dropdown offers an empty
                ' choice; unlike the async loader, this query trims MemberType.
                Dim drBlank As DataRow = DsProfileStatus1.Tables(0).NewRow
                drBlank("MemberType") = ""
                drBlank("ID") = 0
                DsProfileStatus1.Tables(0).Rows.Add(drBlank)

                Dim cnTemp As SqlConnection = New SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)
                Me.daProfileStatus.SelectCommand.Connection = cnTemp
                Me.daProfileStatus.SelectCommand.CommandText = "Select MemberType=ltrim(rtrim(MemberType)), ID From MemberType Order By MemberType ASC"
                Me.daProfileStatus.Fill(DsProfileStatus1)
            End If

            ' Rows.Find looks up the profile by primary key, so DsProfiles1's first table needs a
            ' key on ProfileID. A profile missing from the dataset leaves the dropdown untouched.
            If IsNumeric(txtProfileID.Text) Then
                ' Check if the dataset has this record in which case use the member information from there
                Dim drProfile As DataRow = DsProfiles1.Tables(0).Rows.Find(CInt(txtProfileID.Text))
                If drProfile IsNot Nothing Then
                    Me.SetCurrentProfileStatus(drProfile("CustStatus").ToString.Trim)
                End If
            End If

        Catch ex As Exception
            ' Any error is passed on to the caller, unlike the async loaders, which swallow
            ' errors.
            Throw ex
        End Try
    End Sub

#Region " Getting Membership Levels "

    ''' <summary>
    ''' Loads membership levels through the web API at most once every 10 minutes. For example, a
    ''' call 4 minutes after the last load exits, while a call after 12 minutes reloads. It then
    ''' rebuilds the dropdown source with a blank first entry.
    ''' </summary>
    Private Sub GetMembershipLevels()
        If Not Me._hasMembershipLevelManagement Then Exit Sub '' membership levels not enabled
        If (Me._membershipLevels IsNot Nothing AndAlso Me._membershipLevelsLastLoaded.HasValue) Then
            If Date.Now.Subtract(Me._membershipLevelsLastLoaded.Value).TotalMinutes < 10 Then
                '' membership levels are currently loaded and the _membershipLevelLastLoaded was within the last 10 minutes
                Exit Sub
            End If
        End If

        Dim result As WC_SearchResult(Of IEnumerable(Of WC_MembershipLevel))

        Using client As New WebAPIClient()
            '' membership levels
            result = client.MembershipLevels.Get(New WC_Search() With {.PageSize = 0, .PageNumber = 0})
            If result IsNot Nothing AndAlso result.Result IsNot Nothing Then
                Me._membershipLevels = result.Result.ToList
            Else
                ' A null response becomes an empty list, so the cache still counts as loaded and
                ' the next attempt waits out the 10 minutes.
                Me._membershipLevels = (New List(Of WC_MembershipLevel))
            End If
        End Using
        If Me._membershipLevels IsNot Nothing Then
            Dim selectedValue As Integer? = Nothing
            ' Index 0 is the blank entry, so only a real selection is remembered. It is captured
            ' before the source is cleared and rebuilt, then selected again afterwards.
            If Me.cbMembershipLevel.SelectedIndex > 0 Then
                selectedValue = CInt(Me.cbMembershipLevel.SelectedValue)
            End If
            Me._membershipLevelDdSource.Clear()
            Me._membershipLevelDdSource.Add(New WC_MembershipLevel() With {.MembershipLevelId = 0, .Name = ""})
            For Each mm As WC_MembershipLevel In Me._membershipLevels
                Me._membershipLevelDdSource.Add(mm)
            Next
            If selectedValue.HasValue Then
                Me.cbMembershipLevel.SelectedValue = selectedValue.Value
            End If
        End If


        ' The timestamp is set even when the list came back empty.
        Me._membershipLevelsLastLoaded = Date.Now
    End Sub

#End Region

#Region "Member Type (ProfileStatus) DropDown List Methods"

    ''' <summary>
    ''' When called off the UI thread, it re-invokes itself on the UI thread with the same argument,
    ''' and that second call takes the Else branch. Text is set first so the status still shows when
    ''' the value is not among the list's values.
    ''' </summary>
    Private Sub SetCurrentProfileStatus(ByVal custStatus As String)
        ' This is a simple method used by the GetProfileStatus method
        ' this is needed because since the code which calls this method may be
        ' running within an asynchronous thread, we can not mess with the usual DropDownList
        ' object, which is the right in the main UI element. To avoid the cross-threading
        ' calls we need to use an invoke because the main UI element is actually running in
        ' the main thread
        If Me.ddMemberType.InvokeRequired Then
            Dim x As New SetCurrentProfileStatusCallback(AddressOf SetCurrentProfileStatus)
            Me.Invoke(x, New Object() {custStatus})
        Else
            Me.ddMemberType.Text = custStatus
            Me.ddMemberType.SelectedValue = custStatus
        End If
    End Sub

    ''' <summary>
    ''' Starts a background load only when the member-type table has no rows. Otherwise the cached
    ''' rows are kept, and this method does not set the current profile's selection.
    ''' </summary>
    Public Sub GetProfileStatusAsync()
        ' Check if the profile status data table has any data, if it does then we don't
        ' need to bring a refreshed copy in
        If (From dr As DataRow In Me.DsProfileStatus1.Tables(0)).Any() Then
            ' It should still be valid
        Else
            ' No data table load the data - see if we can use async method to avoid delay
            ' for the user when opening the form
            Dim bgLoadProfileStatus As New BackgroundWorker()
            AddHandler bgLoadProfileStatus.DoWork, AddressOf GetProfileStatusDoWork
            AddHandler bgLoadProfileStatus.RunWorkerCompleted, AddressOf GetProfileStatusCompleted
            bgLoadProfileStatus.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread and refills DsProfileStatus1, the same table that GetProfileStatus
    ''' checks for emptiness. Exceptions here reach the completion handler, where they are ignored.
    ''' </summary>
    Private Sub GetProfileStatusDoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ' Empty the data table
        Me.DsProfileStatus1.Clear()
        ' Add a blank row
        Dim drBlank As DataRow = Me.DsProfileStatus1.Tables(0).NewRow
        drBlank("MemberType") = ""
        drBlank("ID") = 0
        Me.DsProfileStatus1.Tables(0).Rows.Add(drBlank)

        ' Look to get fresh data from the server
        Dim cnTemp As SqlConnection = New SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)
        Me.daProfileStatus.SelectCommand.Connection = cnTemp
        Me.daProfileStatus.SelectCommand.CommandText = "Select MemberType, ID From MemberType Order By MemberType ASC"
        Me.daProfileStatus.Fill(Me.DsProfileStatus1)
        '' now go get the profile status if we need to set it
    End Sub
    ''' <summary>
    ''' Raised on the UI thread for a worker started there. It selects the current profile's
    ''' CustStatus in the dropdown, ignores errors and disposes the worker.
    ''' </summary>
    Private Sub GetProfileStatusCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        Try
            If IsNumeric(Me.txtProfileID.Text) Then
                Dim drProfile As DataRow = Me.DsProfiles1.Tables(0).Rows.Find(CInt(Me.txtProfileID.Text))
                If drProfile IsNot Nothing Then
                    Dim setValue As String = drProfile.Item("CustStatus").ToString
                    Me.ddMemberType.Text = setValue
                    ' SelectedValue is set only when the text is one of the items; otherwise only
                    ' the displayed Text shows the status.
                    If Me.ddMemberType.Items.Contains(setValue) Then
                        Me.ddMemberType.SelectedValue = setValue
                    End If
                End If
            End If
        Catch ex As Exception
            '' do nothing; fail silently,  no breaking of current functionality
        Finally
            If sender IsNot Nothing AndAlso TypeOf (sender) Is System.ComponentModel.BackgroundWorker Then
                Try
                    DirectCast(sender, System.ComponentModel.BackgroundWorker).Dispose()
                Catch ex As Exception

                End Try

            End If
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Reads configuration off the UI thread; the completion handler then adjusts tabs and fields.
    ''' </summary>
    Private Sub GetConfigSettingUIUpdatesAsync()
        Dim uiUpdater As New BackgroundWorker()
        AddHandler uiUpdater.DoWork, AddressOf GetConfigSettingUIUpdatesDoWork
        AddHandler uiUpdater.RunWorkerCompleted, AddressOf GetConfigSettingUIUpdatesCompleted
        uiUpdater.RunWorkerAsync()
    End Sub
    ''' <summary>
    ''' Returns an ArrayList by position: index 0 is the CapWiz client ID string and index 1 is the
    ''' list of SmartClient config settings. The completion handler reads them in that order, so the
    ''' order here must not change.
    ''' </summary>
    Private Sub GetConfigSettingUIUpdatesDoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim configSettingResults As New ArrayList()
        Dim CapWiz_ClientID_Val As String = ""
        Dim Holder As IG_Settings
        Holder = New IG_Settings()
        Holder.GetSettingsData()
        ' If the setting value is Nothing, ToString throws. Reading e.Result in the completion
        ' handler then throws, is swallowed, and no UI change happens.
        CapWiz_ClientID_Val = Holder.GetSettingsValue("CapWiz_ClientID").ToString()
        configSettingResults.Add(CapWiz_ClientID_Val)
        '------------------------------------------------------------------------------
        'Custom URL tab
        '------------------------------------------------------------------------------
        ' Get the custom URL via persistant ignite setting
        Dim alConfigSettings As New List(Of WC_ConfigSetting)
        Dim ConfigSettingManager As New WC_ConfigSettingManager
        alConfigSettings = ConfigSettingManager.GetConfigSettings(WC_ConfigSetting.SettingGroupEnum.SmartClient, "", "", True, False, 0)
        configSettingResults.Add(alConfigSettings)
        e.Result = configSettingResults
    End Sub
    Private Sub GetConfigSettingUIUpdatesCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        Try
            Dim prdif As WC_ProductLicenseManager = WC_WindowsFormApplication.GetProductLicenseManager()
            ' The CapWiz tab is removed only when the client ID is empty and there is no CQ Roll
            ' Call license; with the license, the tab stays and is renamed.
            If e.Result(0) = "" AndAlso Not prdif.HasCQRollCall Then TabControl1.TabPages.Remove(tpCapWiz)
            If prdif.HasCQRollCall Then
                Me.tpCapWiz.Text = "CQ Roll Call"
            End If
            '--- custom tab
            Dim custom_url As String = ""
            Dim display_external_id_field As Boolean = False
            Dim external_id_field_Label As String = Nothing
            For Each setting In e.Result(1)
                ' Names are compared in lower case, so settings stored with different casing still
                ' match their enum names. Unmatched settings are ignored.
                Select Case setting.SettingName.ToString.ToLower
                    Case WC_ConfigSetting.SmartClientSettings.CustomTab1.ToString.ToLower
                        custom_url = setting.SettingValue.Trim
                    Case WC_ConfigSetting.SmartClientSettings.CustomTab1Name.ToString.ToLower
                        ' The name is kept in the field, and the tab is renamed only when the name
                        ' is non-empty.
                        mstr_CustomTab1Name = setting.SettingValue.trim
                        If mstr_CustomTab1Name <> "" Then
                            Me.tpCustomURL.Text = mstr_CustomTab1Name
                        End If
                    Case WC_ConfigSetting.SmartClientSettings.ProfileDisplayExternalIdField.ToString.ToLower
                        ' A value such as "True" converts; a non-boolean string throws, and the
                        ' Catch then skips every remaining update, including removing the custom
                        ' tab.
                        display_external_id_field = CBool(setting.SettingValue)
                    Case WC_ConfigSetting.SmartClientSettings.ProfileExternalIdFieldName.ToString.ToLower
                        external_id_field_Label = setting.SettingValue.Trim
                End Select
            Next
            ' With no CustomTab1 setting, custom_url stays empty and the custom URL tab is
            ' removed.
            If custom_url.Trim = "" Then
                TabControl1.TabPages.Remove(tpCustomURL)
            End If
            If display_external_id_field Then
                ' The label is Nothing when no ProfileExternalIdFieldName setting exists, yet the
                ' field is still shown.
                Me.lblExternalId.Text = external_id_field_Label
                Me.lblExternalId.Visible = True
                Me.txtExternalId.Visible = True
            End If
        Catch ex As Exception
            '' do nothing; fail silently,  no breaking of current functionality
        Finally
            If sender IsNot Nothing AndAlso TypeOf (sender) Is System.ComponentModel.BackgroundWorker Then
                Try
                    DirectCast(sender, System.ComponentModel.BackgroundWorker).Dispose()
                Catch ex As Exception

                End Try

            End If
        End Try
    End Sub

#Region " Form Event Handlers "

    ''' <summary>
    ''' Mirrors UpdateMembershipLevelIndicator without touching OrgInd; each toggle queries the
    ''' database again for the icon colour.
    ''' </summary>
    Private Sub chkMember_CheckedChanged() Handles chkMember.CheckedChanged
        If Me.txtProfileID.Text <> "" Then
            Me.membershipLevelIndicator.SelectedIconColor = GetMemberIconColor(CInt(Me.txtProfileID.Text))
        End If
        Me.membershipLevelIndicator.Member = Me.chkMember.Checked
        If Not Me.chkMember.Checked Then
            Me.membershipLevelIndicator.Text = ""
        End If
        UpdateMembershipLevelTextOnIndicator()
    End Sub
    ''' <summary>
    ''' Toggling one radio button fires this handler and rdoOrg_checkedChanged, so the colour query
    ''' runs twice per switch. Both handlers set OrgInd to the same value.
    ''' </summary>
    Private Sub rdoInd_checkChanged() Handles rdoInd.CheckedChanged
        If Me.txtProfileID.Text <> "" Then
            Me.membershipLevelIndicator.SelectedIconColor = GetMemberIconColor(CInt(Me.txtProfileID.Text))
        End If
        Me.membershipLevelIndicator.OrgInd = Not Me.rdoInd.Checked
    End Sub
    Private Sub rdoOrg_checkedChanged() Handles rdoOrg.CheckedChanged
        If Me.txtProfileID.Text <> "" Then
            Me.membershipLevelIndicator.SelectedIconColor = GetMemberIconColor(CInt(Me.txtProfileID.Text))
        End If
        Me.membershipLevelIndicator.OrgInd = Me.rdoOrg.Checked
    End Sub

    Private Sub lnkDropMember_Click() Handles lnkDropMember.Click
        ' Checks the enabling flag and the link's visible and enabled state again, so a click that
        ' reaches this handler anyway still cannot start a drop.
        If Not Me._addDropLinksEnabled OrElse Not Me.lnkDropMember.Visible OrElse Not Me.lnkDropMember.Enabled Then
            Exit Sub '' link not visible or device security or record security not allowing to drop a member
        End If
        DropMemberProcessOrCheckMemberCheckboxAsNecessary()

    End Sub
    Private Sub lnkAddMember_Click() Handles lnkAddMember.Click
        ' Same guard as the drop link; LaunchAddAMember throws if the profile ID is not numeric.
        If Not Me._addDropLinksEnabled OrElse Not Me.lnkAddMember.Visible OrElse Not Me.lnkAddMember.Enabled Then
            Exit Sub '' link not visible or device security or record security not allowing to add a member
        End If
        LaunchAddAMember()
    End Sub

    ''' <summary>
    ''' The text comes from the bound row's MembershipLevelId, not from the combo itself, so the row
    ''' must already hold the new value when this runs.
    ''' </summary>
    Private Sub cbMembershipLevel_SelectedIndexChanged() Handles cbMembershipLevel.SelectedIndexChanged
        Me.UpdateMembershipLevelTextOnIndicator()
    End Sub

#End Region

End Class
