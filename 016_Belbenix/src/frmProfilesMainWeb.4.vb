' Partial form code for one profile, keyed by mint_ProfileID. It opens the profile's URL,
' community page, coupons, portal and banner ads, and it lists, adds, edits and deletes profile
' widgets. It also loads, uploads and removes the profile image through WebAPIClient and edits the
' profile's login credentials. Widget editing switches the edit controls between bound mode, which
' follows the current row of DsProfileWidget1, and unbound new-entry mode. Credential editing
' keeps _originalUsername and _isDirty for cancel and save. The _manualSettingValues flag stops
' the username and password boxes from raising change events while code fills them.
Imports BelreNo
Imports TeltaTia.UserAuth
Imports SyvaLio

Partial Public Class frmProfilesMainWeb
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Signatures that match the arguments passed when UsernameChanged and PasswordChanged are
    ''' raised from the TextChanged handlers near the end of this class: the profile id and the
    ''' box's full current text.
    ''' </summary>
    Public Delegate Sub UsernameChangedEventHandler(ByVal ProfileId As Integer, ByVal NewUsername As String)
    Public Delegate Sub PasswordChangedEventHandler(ByVal ProfileId As Integer, ByVal NewPassword As String)


    Private Sub lnkViewURL_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkViewURL.LinkClicked
        ' View the URL in a web browser.
        Me.Cursor = Cursors.WaitCursor
        Try
            ' frmProfileURLWebBrowser navigates to txtURL when it loads, so the text must be
            ' copied in before it is shown. That form closes itself when the trimmed text is
            ' empty.
            Dim frmURLWebBrowser As frmProfileURLWebBrowser
            frmURLWebBrowser = New frmProfileURLWebBrowser
            frmURLWebBrowser.txtURL.Text = txtProfileURL.Text
            frmURLWebBrowser.ShowInSelvaTix()
        Catch ex As Exception
            ' Logging block repeated in each handler: it records the time, user, database, stack,
            ' message and form name through IG_Error, then shows the message. InnerException is
            ' copied only when present, because calling ToString on Nothing would throw.
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString()
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString()
            End If
            objError.FormName = Me.Name
            objError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        ' Placed after the Try, so the cursor is restored both after success and after a handled
        ' error.
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both check and uncheck, so only the checked transition acts. The
    ''' bindings are cleared first; otherwise blanking the controls would write empty values into
    ''' the widget row currently bound. rdoEditWidget_CheckedChanged reattaches them later.
    ''' </summary>
    Private Sub rdoNewWidget_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoNewWidget.CheckedChanged
        If rdoNewWidget.Checked = True Then
            BreakWidgetDataBindings()
            txtWidgetName.Text = ""
            ' Index 0 selects the first widget type in the list as the default for a new widget.
            ddWidgetType.SelectedIndex = 0
            rtWidgetHTML.Text = ""
            txtWidgetID.Text = ""
        End If
    End Sub

    Private Sub cmdSaveWidget_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveWidget.Click
        ' The radio buttons choose insert or update. Both helpers rethrow, so logging and the
        ' error message happen once, here.
        Try
            ' If the new widget radio button is checked then a new widget is being created, else 
            ' its webcontent being updated.
            If rdoNewWidget.Checked = True Then
                SaveProfileWidget()
            Else
                UpdateProfileWidget()
            End If
        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString()
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString()
            End If
            objError.FormName = Me.Name
            objError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub SaveProfileWidget()
        ' Save the entered information as a profiles widget
        Dim objProfileWidget As IG_ProfileWidget
        Me.Cursor = Cursors.WaitCursor
        Try
            ' An empty name makes the save do nothing and show no message.
            If txtWidgetName.Text <> "" Then
                objProfileWidget = New IG_ProfileWidget
                objProfileWidget.ProfileID = mint_ProfileID
                objProfileWidget.Name = txtWidgetName.Text
                objProfileWidget.HTML = rtWidgetHTML.Text
                ' CInt of a Nothing SelectedValue gives 0, so a missing type selection becomes
                ' type id 0 and does not throw.
                objProfileWidget.WidgetTypeID = CInt(ddWidgetType.SelectedValue)
                ' Date.Now.ToString formats using the current culture.
                objProfileWidget.DateCreated = Date.Now.ToString
                objProfileWidget.DateChanged = Date.Now.ToString
                objProfileWidget.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                objProfileWidget.InsertWidget()
                ' After the insert, the grid reloads and this profile's cached directory pages are
                ' cleared. Switching to edit then rebinds the controls through
                ' rdoEditWidget_CheckedChanged.
                GetWidgets()
                ClearProfileListingCache()
                ' Set the radio buttons to edit so the newly saved widget can be edited
                rdoEditWidget.Checked = True
                MessageBox.Show("Widget Saved.")
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ClearProfileListingCache()

        Dim objDirectoryMgr As New WC_DirectoryManager()
        ' The directory manager takes a list of ids, so the single profile id is wrapped in a
        ' one-item list.
        objDirectoryMgr.ClearDirectoryPagesCacheForProfileListFireAndForget(WC_ListHelper.ConvertIntegerToListOfInteger(mint_ProfileID))

    End Sub

    Private Sub UpdateProfileWidget()
        Dim objProfileWidget As IG_ProfileWidget
        Dim R As Xceed.Grid.DataRow
        Me.Cursor = Cursors.WaitCursor

        Try
            ' If a row is selected, that indicates that that row should be updated.
            For Each R In dgProfileWidgets.DataRows
                If R.IsSelected = True Then
                    objProfileWidget = New IG_ProfileWidget
                    objProfileWidget.ProfileID = mint_ProfileID
                    objProfileWidget.Name = txtWidgetName.Text
                    objProfileWidget.HTML = rtWidgetHTML.Text
                    objProfileWidget.WidgetTypeID = CInt(ddWidgetType.SelectedValue)
                    objProfileWidget.DateChanged = Date.Now.ToString
                    objProfileWidget.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                    ' CInt throws when txtWidgetID is empty, for example after new mode blanked
                    ' it. That exception reaches cmdSaveWidget_Click's handler.
                    objProfileWidget.WidgetID = CInt(txtWidgetID.Text)
                    objProfileWidget.UpdateWidget()
                    MessageBox.Show("Widget Saved.")
                End If
            Next

            GetWidgets()
            ' Setting Checked to a value it already has raises no CheckedChanged, so the bindings
            ' are only recreated when coming from new mode.
            rdoEditWidget.Checked = True
        Catch ex As Exception
            Throw ex
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ShowWidgetForEdit()
        Dim i As Integer
        ' Moves the ProfileWidgets currency to the selected grid row's index so the bound controls
        ' show that widget. This assumes grid rows follow the table's row order. If rows 1 and 3
        ' are selected, position ends at 3, because the last match wins.
        For i = 0 To dgProfileWidgets.DataRows.Count - 1
            If dgProfileWidgets.DataRows(i).IsSelected = True Then
                ' Show that record in the datarow collection
                Me.BindingContext(DsProfileWidget1, "ProfileWidgets").Position() = i
            End If
        Next i
    End Sub

    Private Sub dgProfileWidgets_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgProfileWidgets.MouseClick
        ' When a cell in the widget listing is clicked, then show that widget for
        ' edit.
        rdoEditWidget.Checked = True
        ' Edit mode is checked first so the bindings exist before the position moves; coming from
        ' new mode, the unbound controls would otherwise not show the row.
        ShowWidgetForEdit()
    End Sub

    Private Sub MenuItem70_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem70.Click
        ' Delete the selected widgets
        Dim objProfileWidget As IG_ProfileWidget
        Dim R As Xceed.Grid.DataRow

        Try
            ' One IG_ProfileWidget is reused, and only its WidgetID changes for each selected row,
            ' so every row is deleted by its own call.
            objProfileWidget = New IG_ProfileWidget
            ' Delete all selected widgets
            For Each R In dgProfileWidgets.DataRows
                ' If a row is selected, that indicates that that widget should be deleted.
                If R.IsSelected = True Then
                    ' The row is cast to CellRow to read its WidgetID cell by name, and the cell
                    ' value is converted to Integer.
                    objProfileWidget.WidgetID = CType(DirectCast(R, Xceed.Grid.CellRow).Cells("WidgetID").Value, Integer)
                    objProfileWidget.DeleteWidget()
                End If
            Next
            ' Runs only after the whole loop. An exception part way through leaves the earlier
            ' deletions done, but the cache clear and grid reload are skipped.
            ClearProfileListingCache()
            GetWidgets()
            MessageBox.Show("Widget Deleted.")

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString()
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString()
            End If
            objError.FormName = Me.Name
            objError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Removes every binding from the three URL controls so they can be edited without changing the
    ''' ProfileURL table.
    ''' </summary>
    Private Sub BreakURLDataBindings()
        ddURLType.DataBindings.Clear()
        txtProfileURL.DataBindings.Clear()
        txtProfileURLID.DataBindings.Clear()
    End Sub
    Private Sub ResetURLDataBindings()
        ' Binds the URL controls to the current ProfileURL row of DsProfileURLs1. Adding a second
        ' binding for the same property throws ArgumentException, so callers add these only when
        ' none exist.
        ddURLType.DataBindings.Add(New Binding("SelectedValue", DsProfileURLs1, "ProfileURL.URLTypeID"))
        txtProfileURL.DataBindings.Add(New Binding("Text", DsProfileURLs1, "ProfileURL.URL"))
        txtProfileURLID.DataBindings.Add(New Binding("Text", DsProfileURLs1, "ProfileURL.ProfileURLID"))
    End Sub

    ''' <summary>
    ''' Widget counterparts of the URL pair: Break detaches the four edit controls, and Reset binds
    ''' them to the current ProfileWidgets row of DsProfileWidget1.
    ''' </summary>
    Private Sub BreakWidgetDataBindings()
        ddWidgetType.DataBindings.Clear()
        txtWidgetID.DataBindings.Clear()
        txtWidgetName.DataBindings.Clear()
        rtWidgetHTML.DataBindings.Clear()
    End Sub
    Private Sub ResetWidgetDataBindings()
        ddWidgetType.DataBindings.Add(New Binding("SelectedValue", DsProfileWidget1, "ProfileWidgets.WidgetTypeID"))
        txtWidgetID.DataBindings.Add(New Binding("Text", DsProfileWidget1, "ProfileWidgets.WidgetID"))
        txtWidgetName.DataBindings.Add(New Binding("Text", DsProfileWidget1, "ProfileWidgets.Name"))
        rtWidgetHTML.DataBindings.Add(New Binding("Text", DsProfileWidget1, "ProfileWidgets.HTML"))
    End Sub

    Private Sub rdoEdit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoEdit.CheckedChanged
        If rdoEdit.Checked = True Then
            ' Create the Data bindings, but only once
            If txtProfileURLID.DataBindings.Count = 0 Then
                ResetURLDataBindings()
            End If
        End If

    End Sub

    Private Sub rdoEditWidget_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoEditWidget.CheckedChanged
        If rdoEditWidget.Checked = True Then
            ' Create the Data bindings, but only once
            If txtWidgetID.DataBindings.Count = 0 Then
                ResetWidgetDataBindings()
            End If
        End If
    End Sub

    Private Sub lnkSocialNetworkProfile_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSocialNetworkProfile.LinkClicked
        ' If the Community is enabled, show the Community profile by searching the community user master for 
        ' a match in WC_ProfileID.
        If WC_ApplicationManager.ApplicationInstance.SocialNetwork = True Then
            Dim objData As New IG_Data("")
            Dim intProfileId As Integer = 0
            ' Scalar query joining UserMaster to UserProfile on this profile's id. The result is
            ' converted with CInt.
            intProfileId = CInt(objData.ExecuteScalarCommand("Select Community_UserProfile.UserProfileID from Community_UserMaster " & _
                                        "Inner Join Community_UserProfile On Community_UserMaster.ProfileID = Community_UserProfile.UserID " & _
                                        "Where Community_UserMaster.WC_ProfileID = " & mint_ProfileID.ToString(), IG_Data.ExpectedType.NumberType, Nothing, Nothing))
            ' Only a positive id opens the community profile page. Zero or less shows the
            ' not-associated message.
            If intProfileId > 0 Then
                Dim strURL As String = WC_ApplicationManager.ApplicationInstance.WebRoot & "/" & "Community/UserProfile.aspx?userprofileid=" & intProfileId.ToString
                Process.Start(strURL)
            Else
                MessageBox.Show("This Profile is not associated with a Community member.", "Message", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            MessageBox.Show("You do not have the Community enabled.", "Message", _
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub MenuItem64_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem64.Click
        ' Open the web image insert form w/ this profile. The form is initialized to just
        ' insert an image, so populate the data w/ this profile's web content and insert
        ' just an image.
        Me.Cursor = Cursors.WaitCursor
        ' ProfileID is set before ShowDialog so the image form works on this profile. Child
        ' records reload only when it returns OK, and the wait cursor stays on while the dialog is
        ' open.
        With New frmWebContentQuickImage
            .ProfileID = mint_ProfileID
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Reload this profile to show the new image
                GetProfileChildRecords()
            End If
            .Close()
        End With
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MenuItem36_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem36.Click
        ' Open the profile's coupons
        Try
            Dim objEncryption As New IG_Encryption
            Dim strURL As String

            ' Encrypt the profile ID for the URL
            strURL = WC_ApplicationManager.ApplicationInstance.WebRoot & mstr_WebsiteRootFolder & "/WCPages/WCCoupons/Couponadmin.aspx?ProfileID=" & objEncryption.Encrypt(mint_ProfileID.ToString)
            Process.Start(strURL)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub MenuItem37_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem37.Click
        ' Open the profile's banner ads
        Try
            Dim frmBanners As New frmBannerAds

            ' Opens maximized as an MDI child of the open frmMain, with the profile id passed
            ' through its txtProfileID box.
            frmBanners.WindowState = FormWindowState.Maximized
            frmBanners.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
            frmBanners.txtProfileID.Text = mint_ProfileID.ToString
            frmBanners.ShowInSelvaTix()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub lnkPortalLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkPortalLink.LinkClicked
        ' View the profile in its portal, which is in a separate web directory.
        Try
            Dim objEncryption As New IG_Encryption
            Dim strURL As String

            ' Built the same way as the coupons URL but points at the portal start page. The empty
            ' second argument passes no command-line arguments.
            strURL = WC_ApplicationManager.ApplicationInstance.WebRoot & mstr_WebsiteRootFolder & "/WCPages/WCPortal/PortalStartPage.aspx?ProfileID=" & objEncryption.Encrypt(mint_ProfileID.ToString)
            Process.Start(strURL, "")

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString()
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog

            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString()
            End If
            objError.FormName = Me.Name
            objError.RecordError()

            MessageBox.Show(ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Despite its name, this handles the form's Load event. It sizes the social-networks browser
    ''' to fill its container and turns on scrollbars.
    ''' </summary>
    Private Sub wbSocialNetworks_Navigate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        wbSocialNetworks.Dock = DockStyle.Fill
        wbSocialNetworks.ScrollBarsEnabled = True
    End Sub

    Public Sub GetProfileImage()
        ' Load the Profile's Image Data
        
        Dim objWebApiClient As New WebAPIClient

        ' The fetched record is kept in mobj_ProfileImage, and its RelURL and FullURL decide what
        ' the picture box shows.
        mobj_ProfileImage = objWebApiClient.Profiles.GetProfileImage(mint_ProfileID)

        ' With a debugger attached and a relative URL present, the image location points at a
        ' local development host. A non-blank FullURL below overrides it, and a blank FullURL
        ' hides the box anyway.
        If Not String.IsNullOrEmpty(mobj_ProfileImage.RelURL) AndAlso Debugger.IsAttached Then
            pbProfileImage.ImageLocation = "http://localhost.devsite.example" + mobj_ProfileImage.RelURL.Trim()
        End If

        If False = String.IsNullOrWhiteSpace(mobj_ProfileImage.FullURL) Then
            pbProfileImage.ImageLocation = mobj_ProfileImage.FullURL.Trim()
            pbProfileImage.Visible = True
        Else
            pbProfileImage.Visible = False
        End If
    End Sub

    Private Sub btnImageUpload_Click(sender As Object, e As EventArgs) Handles btnImageUpload.Click
        If dlgProfileImageUpload.ShowDialog() = DialogResult.OK Then
            ' Only the first selected file is uploaded.
            If dlgProfileImageUpload.FileNames.Count() > 0 Then

                Dim objWebApiClient As New WebAPIClient
                Dim FileNameToUpload As String = dlgProfileImageUpload.FileNames(0)

                ' The upload result is stored, but GetProfileImage fetches again and overwrites
                ' it, so the display always comes from the fresh fetch.
                mobj_ProfileImage = objWebApiClient.Profiles.UploadProfileImage(mint_ProfileID, FileNameToUpload)

                GetProfileImage()

            End If
        End If
    End Sub

    Private Sub bntImageRemove_Click(sender As Object, e As EventArgs) Handles bntImageRemove.Click

        Dim objWebApiClient As New WebAPIClient

        objWebApiClient.Profiles.RemoveProfileImage(mint_ProfileID)

        ' Fetching again after removal hides the picture box once FullURL comes back blank.
        GetProfileImage()
    End Sub

    ''' <summary>
    ''' Handles TextChanged despite its name, so every keystroke raises UsernameChanged with the
    ''' full text. Code that fills the box sets _manualSettingValues to keep the event quiet.
    ''' </summary>
    Private Sub txtUsername_KeyUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUsername.TextChanged
        ' Only capture the event if the text was manually changed by the user and not the application
        If _manualSettingValues = False Then
            RaiseEvent UsernameChanged(Me.ProfileID, txtUsername.Text)
        End If
    End Sub

    ''' <summary>
    ''' Also runs when this class sets the password text, for example the mask or the cleared text
    ''' in the credential handlers. PasswordChanged is raised then too unless _manualSettingValues
    ''' is set.
    ''' </summary>
    Private Sub txtPassword_KeyUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged
        ' Only capture the event if the text was manually changed by the user and not the application
        If _manualSettingValues = False Then
            RaiseEvent PasswordChanged(Me.ProfileID, txtPassword.Text)
        End If
    End Sub

    Private Sub lnkResetPassword_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkResetPassword.LinkClicked
        ' The reset link is sent to Me.Email, so a blank address stops here before any dialog
        ' appears.
        If String.IsNullOrWhiteSpace(Me.Email) Then
            Dim Message As String = "An email address is required to send the Password Reset link. Please save an email address to this profile and try again."
            MessageBox.Show(Message, "Email Address Required")
            Exit Sub
        End If

        ' Only a Yes from the warning dialog sends the email. Cancel leaves nothing changed.
        If WC_WindowsFormApplication.GetWPFCommandObject().Dialogs_TextBlockMessageYesNoWarning("Send Reset Password Email",
                                                                                                "Would you like to send an email to this profile with a link for them to reset their password?",
                                                                                                "Send Reset Password Email",
                                                                                                "Send Email",
                                                                                                "Cancel") = MsgBoxResult.Yes Then

            Dim webApi As New WebAPIClient
            webApi.Profiles.SendPasswordResetEmail(Me.Email)
        End If
    End Sub

    Private Sub displayPasswordHelpDialog(sender As Object, e As EventArgs) Handles PictureBox1.Click

        Dim message As String = "For your members' security, passwords are not displayed in the database. You can enter in a new password here on your member's behalf, or use the Send Password Reset Link to allow your member to update their own password." & vbCrLf & vbCrLf & "Would you like more information on managing member passwords?"
        ' A Yes answer opens the help article in the default browser. No closes the dialog without
        ' doing anything.
        If MessageBox.Show(message, "Member Password Help", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            'open link here
            WC_WindowsFormApplication.GetWPFCommandObject().WebBrowsing_ViewWebPageInDefaultBrowser("https://helpcenter.example/hc/en-us/articles/360026015171")
        End If
    End Sub

#Region "Credentials"

    ''' <summary>
    ''' Enters credential edit mode by swapping Edit for Save and Cancel and enabling both boxes.
    ''' The masked placeholder is cleared so it cannot be saved as the real password.
    ''' </summary>
    Private Sub BtnEditCredentials_Click(sender As Object, e As EventArgs) Handles btnEditCredentials.Click
        'Set buttons for changes
        btnCancelEditCredentials.Visible = True
        btnSaveCredentials.Visible = True
        btnEditCredentials.Visible = False
        lblPassword.Text = "Enter a New Password"

        txtUsername.Enabled = True
        txtPassword.Enabled = True

        'Clear out any generic characters now showing to indicate a password is set
        txtPassword.Text = ""

        _isDirty = True
    End Sub

    Private Sub BtnSaveCredentials_Click(sender As Object, e As EventArgs) Handles btnSaveCredentials.Click
        ' The boxes are enabled only between Edit and Save or Cancel, so a click outside edit mode
        ' does nothing.
        If txtUsername.Enabled Then
            Try
                ' First check if the username is null then remove the AuthUser (just in case it's not)
                ' This is really for data integrity and most likely should never happen.
                If txtUsername.Text = "" AndAlso txtPassword.Text = "" Then
                    _webApiClient.UserAuthClient.DeleteAuthorizedUserFromTenantAndUsername(WC_ApplicationManager.ApplicationInstance.InitialCatalog, CStr(_originalUsername))
                    _isDirty = False
                    _originalUsername = ""

                Else
                    Dim newUsername As String = txtUsername.Text
                    Dim newPassword As String = txtPassword.Text

                    ' The email is read from the stored profile record, not from the form, and is
                    ' sent with the upsert.
                    Dim newEmail As String = WC_ProfileManager.GetProfileEmail(Me.ProfileID, "")

                    'Upsert the user
                    Dim upsertUser As New WelviNo.WC_UserAuthUpsert()

                    upsertUser.CustomerId = WC_ApplicationManager.ApplicationInstance.CustomerID
                    upsertUser.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                    upsertUser.Password = newPassword
                    upsertUser.TenantProfileId = Me.ProfileID
                    upsertUser.TenantUserNum = 0 'does not matter 
                    upsertUser.Username = newUsername
                    upsertUser.Email = newEmail

                    upsertUser.Tenant = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                    upsertUser.UserTypeId = 2

                    ' The upsert returns the auth user id, which is then used to read the user
                    ' back.
                    Dim NewAuthUserId As Integer = _webApiClient.UserAuthClient.UpsertAuthorizedUser(upsertUser)
                    Dim NewAuthUser As WelviNo.WC_UserAuthRead = _webApiClient.UserAuthClient.GetAuthorizedUser(NewAuthUserId)

                    _isDirty = False
                    ' _originalUsername is updated so a later Cancel restores the name just saved.
                    _originalUsername = upsertUser.Username

                    'Clear out the password text
                    txtPassword.Text = "***************"

                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            Finally
                ' The Finally block returns the form to read-only mode on success and on failure.
                ' After an error, _isDirty stays True.
                txtUsername.Enabled = False
                txtPassword.Enabled = False
                lblPassword.Text = "Password"

                btnCancelEditCredentials.Visible = False
                btnSaveCredentials.Visible = False
                btnEditCredentials.Visible = True

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Cancel leaves edit mode and restores the username from _originalUsername.
    ''' </summary>
    Private Sub BtnCancelEditCredentials_Click(sender As Object, e As EventArgs) Handles btnCancelEditCredentials.Click
        btnCancelEditCredentials.Visible = False
        btnSaveCredentials.Visible = False
        btnEditCredentials.Visible = True

        txtUsername.Enabled = False
        txtPassword.Enabled = False
        lblPassword.Text = "Password"

        'If we are not saving, set the values back to default
        txtUsername.Text = CStr(_originalUsername)

        ' The mask is shown only when a username was saved before; otherwise the password box is
        ' left empty. These assignments also fire the TextChanged handlers.
        If String.IsNullOrWhiteSpace(CStr(_originalUsername)) Then 'if we did not have a set password, make it empty
            txtPassword.Text = ""
        Else
            txtPassword.Text = "***************" 'replace irrelevant

        End If
        _isDirty = False

    End Sub

#End Region


End Class
