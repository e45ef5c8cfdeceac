' Shows and edits a profile's web-facing child data: coupons, banners, web content, profile URLs,
' widgets, recent social activity and the profile's web login. On Load, GetSetUp wires up the
' connection, context menus and password masking, applies license and setting checks, and calls
' GetData to fill the datasets and drop-downs. GetData reads mint_ProfileID and ProfileID, so both
' must be set before the form loads or before GetData is called again. Context-menu handlers act
' on the selected grid rows, then refresh either locally through GetURLs or through the hosting
' frmProfilesMain via GetProfileChildRecords. For URLs, the rdoNew/rdoEdit pair decides whether a
' save inserts or updates.
Imports BelreNo
Imports Microsoft.Dynamics.GP.eConnect
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.IO
Imports Xceed.Grid
Imports TelviTo
Imports Xceed.Grid.Printing

Partial Public Class frmProfilesMainWeb
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Backing fields start as empty strings rather than Nothing; the two properties below store
    ''' and return them without any checks.
    ''' </summary>
    Private _Username As String = ""
    Private _Password As String = ""

    Public Property Username() As String
        Get
            Return _Username
        End Get
        Set(value As String)
            _Username = value
        End Set
    End Property

    Public Property Password() As String
        Get
            Return _Password
        End Get
        Set(value As String)
            _Password = value
        End Set
    End Property

    ''' <summary>
    ''' Callers can read _isDirty through this property but cannot change it.
    ''' </summary>
    Public ReadOnly Property IsDirty As Boolean
        Get
            Return _isDirty
        End Get
    End Property

    ''' <summary>
    ''' Any exception during setup is logged and shown, and the form still opens with whatever state
    ''' was reached before the failure.
    ''' </summary>
    Private Sub frmProfilesMainWeb_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            GetSetUp()
        Catch ex As Exception
            ' The usual error path in this form: fill an IG_Error record, set InnerException only
            ' when there is one so ToString is never called on Nothing, record it, then tell the
            ' user.
            Dim myError As New IG_Error
            myError.ErrorDate = Date.Now.ToString
            myError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            myError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            myError.StackTrace = ex.StackTrace
            myError.ErrorMessage = ex.Message
            If Not (ex.InnerException Is Nothing) Then
                myError.InnerException = ex.InnerException.ToString()
            End If
            myError.FormName = Me.Name
            myError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The connection string is set first, before any data is loaded in this method.
    ''' </summary>
    Private Sub GetSetUp()
        'Map Sql Connection 
        SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        'Add context menu to datagrids
        dgWebContent.ContextMenu = mnuContent
        dgProfileURLs.ContextMenu = mnuProfileURLs
        dgProfileWidgets.ContextMenu = mnuProfileWidget
        'Get/set masked password
        Dim myGs As New IG_Settings
        ' Passwords are masked unless the current user's show-passwords status is True; nothing
        ' here clears the mask again.
        If WC_UserManager.GetShowPasswordsStatusForUser(WC_ApplicationManager.ApplicationInstance.WC_UserNum) = False Then
            txtPassword.PasswordChar = "*"c
        End If

        If Not WC_ApplicationManager.ApplicationInstance.SocialNetwork Then
            ' When the social network setting is off, the tab is removed, and GetData checks the
            ' same flag before running its activity query.
            TabControl3.TabPages.Remove(tpSocialNetwork)
        End If

        Dim fs As New FormSetUp()
        fs.ApplyDefaults(Me)

        'Get root folder of website to use with product profile image path
        Dim sWeb As New IG_WebUtilities
        ' The root folder is kept in mstr_WebsiteRootFolder to build profile image paths.
        mstr_WebsiteRootFolder = sWeb.GetWebsiteRootFolder()

        'Get Master tables for comboboxes
        GetData()

        ' Product License Checks
        Dim licensemanager = DirectCast(WC_WindowsFormApplication.GetProductLicenseManager(), WC_ProductLicenseManager)
        ' MenuItem60 ends up enabled only when HasSyvaTixCore is false and
        ' HasWebContentDocuments is true; either check alone disables it.
        If licensemanager.HasSyvaTixCore = True Then
            ' Both checks can only disable the item and never enable it, so their order does not
            ' matter.
            MenuItem60.Enabled = False
        End If
        If licensemanager.HasWebContentDocuments = False Then
            MenuItem60.Enabled = False
        End If
        If licensemanager.HasAdvancedWebContentRecords = False Then
            ' The TypeOf test is False when the column lookup returns Nothing, so a missing
            ' ReferralType column is skipped without an exception.
            Dim myGridColumn = Me.dgWebContent.Columns("ReferralType")
            If TypeOf myGridColumn Is Xceed.Grid.GridElement Then
                CType(myGridColumn, Xceed.Grid.GridElement).Visible = False
            End If
        End If
        If licensemanager.HasBannerAds = False Then
            ' Bringing the overlay to the front covers the banner-ad controls; the controls
            ' underneath are not disabled here.
            lblBannerAdsDisabledOverlay.BringToFront()
            lblBannerAdsDisabledOverlay.Visible = True
        End If

        If Not licensemanager.HasProductLicense(WelviNo.WC_ProductLicense.WC_ProductName.WC_CoreLink) Then
            ' RemoveAt(0) removes whichever page is first at this moment, which depends on the tab
            ' removals made earlier in this method.
            Me.TabControl3.TabPages.RemoveAt(0)
        End If

        ToolTip1.SetToolTip(Me.PictureBox1, "Click for more info")
    End Sub

    ' ReSharper disable once InconsistentNaming
    Public Sub GetData()
        ' The flag stays True while the credential boxes are filled in code and is reset below
        ' after the Try, so it is cleared even when the lookup fails.
        _manualSettingValues = True
        Try
            ' Start from the read-only state: boxes blank and disabled, Edit button shown and
            ' Cancel hidden. This is what the user sees when no login is found or the lookup
            ' throws.
            _originalUsername = ""
            txtUsername.Text = _originalUsername
            txtPassword.Text = ""
            btnCancelEditCredentials.Visible = False
            btnEditCredentials.Visible = True
            txtUsername.Enabled = False
            txtPassword.Enabled = False
            Dim criteria As New TeltaTia.UserAuth.WC_UserAuthSearch()
            criteria.TenantProfileId = ProfileID ' Set in SetProfileBindings
            criteria.CustomerId = WC_ApplicationManager.ApplicationInstance.CustomerID
            ' The search is narrowed to this tenant profile, the current customer and a fixed user
            ' type.
            criteria.UserTypeId = 2
            Dim result As TeltaTia.WC_SearchResult(Of List(Of WelviNo.WC_UserAuthRead)) = _webApiClient.UserAuthClient.Search(criteria)
            ' Only the first matching record's username is used. The password box gets a fixed
            ' mask, and no password is read from the result.
            If result.Result.Any() Then
                _originalUsername = result.Result(0).Username
                txtUsername.Text = _originalUsername
                txtPassword.Text = "***************"
            End If
        Catch ex As Exception

        End Try
        _manualSettingValues = False

        ' For example, Email = "x" gives the label "(or x)", while a blank or whitespace Email
        ' clears the label.
        lblAlternateUsername.Text = If(String.IsNullOrWhiteSpace(Email), "", $"(or {Email})")

        ' OrgInd decides whether the image tab is captioned as a logo or a photo.
        tpProfileImage.Text = If(OrgInd, "Profile Logo", "Profile Photo")

        Try
            Dim sdata As New IG_Data("")
            Dim strSql As String = ""
            Dim strCon As String = ""
            Dim adapt As SqlClient.SqlDataAdapter


            'Get child profile data
            Dim strLabel As String = "Select * "

            ' Each dataset is cleared before it is filled, so calling GetData again replaces rows
            ' instead of adding more.
            DsCoupon1.Clear()
            ' The integer profile ID is placed into the SQL text; coupons are listed with the
            ' latest expiry first.
            strCon = "From Coupon " & "Where ProfileID = " & mint_ProfileID.ToString & " Order BY Expires DESC"
            strSql = strLabel & strCon
            adapt = sdata.GetDataAdapter(strSql, Nothing, Nothing, CommandType.Text, Nothing)
            adapt.Fill(DsCoupon1.Tables(0))

            DsBanners1.Clear()
            ' Banners are loaded the same way, with the latest display end date first.
            strCon = "From Banners " & "Where ProfileID = " & mint_ProfileID.ToString & " Order BY DisplayEndDate DESC"
            strSql = strLabel & strCon
            adapt = sdata.GetDataAdapter(strSql, Nothing, Nothing, CommandType.Text, Nothing)
            adapt.Fill(DsBanners1.Tables(0))

            DsWebContent1.Tables(0).Clear()
            ' The LEFT OUTER JOIN keeps content whose ContentTypeID has no WebContentType match;
            ' ContentType is then null for that row.
            strSql = "Select WebContent.ContentID, WebContent.ContentTitle, WebContent.ContentDescr, WebContent.ContentFormat, WebContent.FileType, WebContent.ContentTypeID, WebContent.HTML, WebContent.ReferralType, WebContent.ProfileID, WebContent.Expires, WebContent.DateExpires, WebContent.Approved, WebContent.ApprovedBy, WebContent.ApprovedDate, WebContent.RestrictForMembersOnly, WebContent.RestrictForAffiliations, WebContent.MenuText, WebContent.MetaKeywords, WebContent.MetaDescription, WebContent.PageTitle, WebContent.ContentDate, WebContent.ChangedBy, WebContent.DateCreated, WebContent.DateChanged, WebContent.RestrictedMessage, WebContent.ShowRestrictedAsTeaser, WebContent.ReportDirectExport, WebContent.ReportDirectExportType, WebContent.NotifyEmail, WebContentType.ContentType As ContentType From WebContent LEFT OUTER JOIN WebContentType ON WebContentType.ContentTypeID = WebContent.ContentTypeID Where WebContent.ProfileID = " + mint_ProfileID.ToString()
            adapt = sdata.GetDataAdapter(strSql, Nothing, Nothing, CommandType.Text, Nothing)
            adapt.Fill(DsWebContent1.Tables(0))


            ' The URL type list must be bound before SelectedIndex = 0, which picks the "None" row
            ' that GetURLType adds first.
            GetURLType()
            ddURLType.SelectedIndex = 0

            GetURLs()
            ' If the profile already has URLs, the panel switches to edit mode; otherwise the
            ' current mode is left as it is.
            If DsProfileURLs1.Tables("ProfileURL").Rows.Count > 0 Then
                rdoEdit.Checked = True
            End If

            GetWidgetType()
            ' Index 0 is the "None" widget row added by GetWidgetType.
            ddWidgetType.SelectedIndex = 0

            GetWidgets()
            ' Same rule as for URLs: existing widgets switch the widget panel to edit mode.
            If DsProfileWidget1.Tables("ProfileWidgets").Rows.Count > 0 Then
                rdoEditWidget.Checked = True
            End If

            ' Community profile urls not available for gp week launch
            Dim sBeta As New IG_BetaHelper
            ' URL types and TabPage18 are shown only when the website root is the CALLANIX folder or
            ' the client is beta. Otherwise the type column, drop-down, label and tab are hidden.
            If (WC_ApplicationManager.ApplicationInstance.WebsiteRootIsCALLANIXFolder = False And sBeta.IsClientBeta = False) Then

                ' The condition uses And, so IsClientBeta is evaluated even when the first test is
                ' already True.
                ddURLType.Visible = False
                Label81.Visible = False

                CType(Me.dgProfileURLs.Columns("URLTypeID"), Xceed.Grid.GridElement).Visible = False

                CType(Me.dgProfileURLs.Columns("URLType"), Xceed.Grid.GridElement).Visible = False

                TabControl3.TabPages.Remove(TabPage18)

            End If

            ' Clear social network grid
            dgSocialNetworkLatestActivity.DataSource = Nothing

            ' Get activities
            If WC_ApplicationManager.ApplicationInstance.SocialNetwork Then
                ' ----------------------------------------------------------
                ' We want to fill the datagrid directly with an adapter.fill
                ' This will keep from getting a stackoverflow error
                Dim dt As New DataTable
                Dim LatestActivityAdapter As SqlClient.SqlDataAdapter
                ' The inner joins drop activities that have no matching user profile or user
                ' master row. The outer join to the features table, together with ISNULL, gives an
                ' empty FeatureName when no feature matches.
                LatestActivityAdapter = sdata.GetDataAdapter("Select ISNULL(FeatureName, '') as FeatureName, FeatureTitle, ActivityByUserName, DisplayActivityDate, Activity, Comment From Community_LatestActivity Inner Join Community_UserProfile ON Community_LatestActivity.ActivityByUserID = Community_UserProfile.UserProfileID Inner Join Community_UserMaster On  Community_UserProfile.UserID = Community_UserMaster.ProfileID Left Outer join Community_FeaturesMaster On Community_LatestActivity.FeatureID = Community_FeaturesMaster.FeatureID Where Community_UserMaster.WC_ProfileID = " & mint_ProfileID.ToString, Nothing, Nothing, CommandType.Text, Nothing)
                LatestActivityAdapter.Fill(dt)
                ' The grid is bound only when rows come back; otherwise its DataSource stays
                ' Nothing from the clear above.
                If dt.Rows.Count > 0 Then
                    ' ----------------------------------------------------------
                    dgSocialNetworkLatestActivity.DataSource = dt
                    dgSocialNetworkLatestActivity.DataMember = dt.TableName

                    For Each c As Xceed.Grid.Column In dgSocialNetworkLatestActivity.Columns
                        ' Every column gets the same fixed width of 200.
                        c.Width = 200
                    Next
                End If
            End If

            ' Check that they have a license for the feature [reenable check to do profile imaging]
            If WC_WindowsFormApplication.GetVersionHelperFlag("IsProfileImageFeatureEnabled") = True Then
                ' The profile image is loaded only when the version helper flag is True.
                GetProfileImage()
            End If

            ' sdata is disposed only after every query in this method has run through it.
            sdata.Dispose()

            Dim gridUtility As New IG_DataGridUtilities
            ' Hyperlinks are added after all six grids have their data bound.
            gridUtility.AddEmailAndURLHyperlinks(dgBannerAds, Me)
            gridUtility.AddEmailAndURLHyperlinks(dgCoupons, Me)
            gridUtility.AddEmailAndURLHyperlinks(dgProfileURLs, Me)
            gridUtility.AddEmailAndURLHyperlinks(dgProfileWidgets, Me)
            gridUtility.AddEmailAndURLHyperlinks(dgSocialNetworkLatestActivity, Me)
            gridUtility.AddEmailAndURLHyperlinks(dgWebContent, Me)

        Catch ex As Exception
            ' The exception goes back to the caller; on the Load path, frmProfilesMainWeb_Load
            ' logs and shows it.
            Throw ex
        End Try


    End Sub

    ''' <summary>
    ''' Rebuilds the select text on each call and fills the "ProfileURL" table sorted by URL, adding
    ''' the joined URLType name; a URL with no type match keeps a null URLType. Called after each
    ''' save or delete to refresh the grid.
    ''' </summary>
    Private Sub GetURLs()

        Try

            DsProfileURLs1.Clear()
            daProfileURLs.SelectCommand.CommandText = "SELECT ProfileURL.*, URLType.URLType as URLType FROM ProfileURL LEFT OUTER JOIN URLType ON URLType.URLTypeID = ProfileURL.URLTypeID WHERE ProfileURL.ProfileID = " & mint_ProfileID.ToString & " Order By ProfileURL.URL ASC"
            daProfileURLs.Fill(DsProfileURLs1, "ProfileURL")

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern as GetURLs for widgets: it fills "ProfileWidgets" sorted by name, with the
    ''' joined WidgetType name.
    ''' </summary>
    Private Sub GetWidgets()

        Try

            DsProfileWidget1.Clear()
            daProfileWidget.SelectCommand.CommandText = "SELECT ProfileWidgets.*, WidgetType.WidgetType as WidgetType FROM ProfileWidgets LEFT OUTER JOIN WidgetType ON WidgetType.WidgetTypeID = ProfileWidgets.WidgetTypeID WHERE ProfileWidgets.ProfileID = " & mint_ProfileID.ToString & " Order By ProfileWidgets.Name ASC"
            daProfileWidget.Fill(DsProfileWidget1, "ProfileWidgets")

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Refreshing is handed to the hosting frmProfilesMain. When the form has no parent, or its
    ''' parent form is a different type, this call does nothing.
    ''' </summary>
    Public Sub GetProfileChildRecords()
        If Not Me.Parent Is Nothing Then
            If TypeOf Me.Parent.FindForm() Is frmProfilesMain Then
                CType(Me.Parent.FindForm(), frmProfilesMain).GetProfileChildRecords(True, Nothing)
            End If
        End If
    End Sub

#Region "WebContent Datagrid Events"

    ''' <summary>
    ''' Opens each selected content row: DOCUMENT and IMAGE formats (compared trimmed and
    ''' upper-cased, so " image " matches) are opened locally with the user's role ID. Any other
    ''' format is passed as a URL to Process.Start, which uses the system's default handler. A null
    ''' ContentFormat throws on ToString and is logged by the Catch.
    ''' </summary>
    Private Sub MenuItem57_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem57.Click
        'Use object to open web content item
        Try
            Dim aWebContent As New IG_WebContent
            For Each aRow As Xceed.Grid.DataRow In dgWebContent.DataRows
                If aRow.IsSelected = True Then
                    Dim aStr As String = CType(aRow.Cells("ContentFormat").Value, [Object]).ToString().ToUpper().Trim()
                    If aStr = "DOCUMENT" Or aStr = "IMAGE" Then
                        aWebContent.OpenWebContentDocumentLocally(CInt(aRow.Cells("ContentID").Value), WC_ApplicationManager.ApplicationInstance.WC_UserRoleID)
                    Else
                        System.Diagnostics.Process.Start(aWebContent.GetWebContentURL(CInt(aRow.Cells("ContentID").Value)))
                    End If
                End If
            Next
        Catch ex As Exception
            Dim myError As New IG_Error
            myError.ErrorDate = Date.Now.ToString
            myError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            myError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            myError.StackTrace = ex.StackTrace
            myError.ErrorMessage = ex.Message
            If Not (ex.InnerException Is Nothing) Then
                myError.InnerException = ex.InnerException.ToString()
            End If
            myError.FormName = Me.Name
            myError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' The quick-document dialog is modal; the profile's child records are reloaded only when it
    ''' returns OK.
    ''' </summary>
    Private Sub MenuItem60_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem60.Click
        Cursor = Cursors.WaitCursor

        Dim frmQuickDoc As New frmWebContentQuickDocument()
        frmQuickDoc.ProfileID = mint_ProfileID
        If frmQuickDoc.ShowDialog() = DialogResult.OK Then
            GetProfileChildRecords()
        End If
        frmQuickDoc.Close()

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' All selected ContentIDs go into one editor, which opens maximized as an MDI child of the
    ''' frmMain form. With nothing selected, the editor still opens with no IDs.
    ''' </summary>
    Private Sub MenuItem58_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem58.Click
        'Open web content to edit
        ' Changed 3/8/23 to new WPF Web Content Edit Form
        Dim HTMLEditor As New frmWebContentMain()

        For Each row As Xceed.Grid.DataRow In dgWebContent.DataRows
            If row.IsSelected = True Then
                HTMLEditor.AddContentID(CInt(row.Cells("ContentID").Value))
            End If
        Next
        HTMLEditor.WindowState = FormWindowState.Maximized
        HTMLEditor.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
        HTMLEditor.ShowInSelvaTix()
    End Sub

    ''' <summary>
    ''' One IG_WebContent object is reused, and its ContentID is reset before each delete.
    ''' </summary>
    Private Sub MenuItem61_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem61.Click
        'Delete web content
        Try
            Dim ans As DialogResult = MessageBox.Show("Are you sure you want to delete the selected web content records?", "Message", MessageBoxButtons.YesNo)
            If ans = DialogResult.Yes Then
                Dim aWebContent As New IG_WebContent()
                For Each aRow As Xceed.Grid.DataRow In dgWebContent.DataRows
                    If aRow.IsSelected = True Then
                        aWebContent.ContentID = CInt(aRow.Cells("ContentID").Value)
                        aWebContent.DeleteWebContent()
                    End If
                Next
            End If
            GetProfileChildRecords()
            MessageBox.Show("Web Content Record Deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            Dim myError As New IG_Error
            myError.ErrorDate = Date.Now.ToString
            myError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            myError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            myError.StackTrace = ex.StackTrace
            myError.ErrorMessage = ex.Message
            If Not (ex.InnerException Is Nothing) Then
                myError.InnerException = ex.InnerException.ToString()
            End If
            myError.FormName = Me.Name
            myError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Export Grid to Excel"
    Private Sub cmdExcelBannerAds_Click(sender As Object, e As EventArgs) Handles cmdExcelBannerAds.Click
        Dim anExcelReport As New IG_ExcelExport()
        ' Exports the banner grid as it is currently displayed.
        anExcelReport.CreateExcelFileFromXceedGrid(dgBannerAds)
        anExcelReport = Nothing
    End Sub
    Private Sub cmdExcelCoupons_Click(sender As Object, e As EventArgs) Handles cmdExcelCoupons.Click
        Dim anExcelReport As New IG_ExcelExport()
        ' Exports the coupon grid as it is currently displayed.
        anExcelReport.CreateExcelFileFromXceedGrid(dgCoupons)
        anExcelReport = Nothing
    End Sub
    Private Sub cmdRefreshWebInfo_Click(sender As Object, e As EventArgs) Handles cmdRefreshWebInfo.Click
        ' A manual refresh goes through the parent form, just like the refresh after a content
        ' change.
        GetProfileChildRecords()
    End Sub
#End Region

#Region "Profile URL Datagrid Events"

    ''' <summary>
    ''' Each selected row overwrites the URL box, so with several rows selected the last one wins;
    ''' with none selected, the browser form opens with an empty URL.
    ''' </summary>
    Private Sub MenuItem69_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem69.Click
        'Open URL in Browser
        Cursor = Cursors.WaitCursor

        Try
            Dim wbForm As New frmProfileURLWebBrowser()

            For Each dgr As Xceed.Grid.DataRow In dgProfileURLs.DataRows
                If dgr.IsSelected Then
                    wbForm.txtURL.Text = CType(dgr.Cells("URL").Value, [Object]).ToString()
                End If
            Next

            wbForm.ShowInSelvaTix()

        Catch ex As Exception
            Dim myError As New IG_Error
            myError.ErrorDate = Date.Now.ToString
            myError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            myError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            myError.StackTrace = ex.StackTrace
            myError.ErrorMessage = ex.Message
            If Not (ex.InnerException Is Nothing) Then
                myError.InnerException = ex.InnerException.ToString()
            End If
            myError.FormName = Me.Name
            myError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' One IG_ProfileURL object is reused for every selected row. The confirmation appears only if
    ''' at least one row was deleted, and the grid is then reloaded locally through GetURLs, not
    ''' through the parent.
    ''' </summary>
    Private Sub MenuItem74_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem74.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim newUrl As New IG_ProfileURL
            Dim deleted As Boolean = False
            For Each row As Xceed.Grid.DataRow In dgProfileURLs.DataRows
                If row.IsSelected = True Then
                    newUrl.ProfileURLID = CInt(row.Cells("ProfileURLID").Value)
                    newUrl.DeleteProfileURL()
                    deleted = True
                End If
            Next
            If deleted = True Then
                MessageBox.Show("URL Deleted.")
            End If
            GetURLs()
        Catch ex As Exception
            Dim myError As New IG_Error
            myError.ErrorDate = Date.Now.ToString
            myError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            myError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            myError.StackTrace = ex.StackTrace
            myError.ErrorMessage = ex.Message
            If Not (ex.InnerException Is Nothing) Then
                myError.InnerException = ex.InnerException.ToString()
            End If
            myError.FormName = Me.Name
            myError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' An empty URL box means nothing happens and no message is shown. The default-logo check runs
    ''' before the insert, and the created and changed dates are stored as the current time in
    ''' string form. Exceptions are rethrown to cmdSaveProfileURL_Click, which logs them.
    ''' </summary>
    Private Sub SaveNewURL()

        Cursor = Cursors.WaitCursor

        Try
            If Not txtProfileURL.Text = "" Then
                Dim newUrl As New IG_ProfileURL
                newUrl.ProfileID = mint_ProfileID
                newUrl.URL = txtProfileURL.Text
                newUrl.URLTypeID = CInt(ddURLType.SelectedValue)
                newUrl.DateCreated = Date.Now.ToString
                newUrl.DateChanged = Date.Now.ToString
                newUrl.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                Dim defaultURLUsed = newUrl.CheckDefaultLogoAndIfUsed()
                If defaultURLUsed = False Then
                    newUrl.InsertProfileURL()
                    ' After the insert the panel moves to edit mode, and the reload shows the new
                    ' row.
                    rdoEdit.Checked = True
                    GetURLs()
                    MessageBox.Show("URL Saved.")
                Else
                    MessageBox.Show("Update not saved.  The selected URL Type has been flagged to indicate the default logo URL and is already assigned to another URL for this profile.", "Not saved", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' The loop only decides how many times the update runs. The ID, URL and type all come from the
    ''' edit controls (txtProfileURLID, txtProfileURL, ddURLType), not from the selected row, so two
    ''' selected rows send the same update twice. An empty or non-numeric ID box throws in CType and
    ''' is logged below.
    ''' </summary>
    Private Sub SaveUpdateURL()
        Cursor = Cursors.WaitCursor
        Try
            For Each aRow As Xceed.Grid.DataRow In dgProfileURLs.DataRows
                If aRow.IsSelected = True Then
                    Dim updateURL As New IG_ProfileURL
                    updateURL.URLTypeID = CInt(ddURLType.SelectedValue)
                    updateURL.URL = txtProfileURL.Text
                    updateURL.DateChanged = Date.Now.ToString
                    updateURL.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                    updateURL.ProfileURLID = CType(txtProfileURLID.Text, Integer)
                    updateURL.ProfileID = mint_ProfileID
                    Dim defaultURLUsed = updateURL.CheckDefaultLogoAndIfUsed()
                    If defaultURLUsed = False Then
                        updateURL.UpdateProfileURL()
                        MessageBox.Show("URL Saved.")
                    Else
                        MessageBox.Show("Update not saved.  The selected URL Type has been flagged to indicate the default logo URL and is already assigned to another URL for this profile.", "Not saved", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If
            Next
            ' Edit mode is set and the grid reloaded after the loop, whether or not any update was
            ' saved.
            rdoEdit.Checked = True
            GetURLs()
        Catch ex As Exception
            Dim myError As New IG_Error
            myError.ErrorDate = Date.Now.ToString
            myError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            myError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            myError.StackTrace = ex.StackTrace
            myError.ErrorMessage = ex.Message
            If Not (ex.InnerException Is Nothing) Then
                myError.InnerException = ex.InnerException.ToString()
            End If
            myError.FormName = Me.Name
            myError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Builds the drop-down table by hand: a "None" row with value 0 first, then the stored URL
    ''' types sorted by name and appended after it. Index 0 is therefore always "None", which
    ''' GetData and rdoNew_CheckedChanged rely on.
    ''' </summary>
    Private Sub GetURLType()

        Try
            Dim tblURLType As New DataTable()
            Dim col1 As New DataColumn("URLType", GetType(String))
            Dim col2 As New DataColumn("URLTypeID", GetType(Int32))
            tblURLType.Columns.Add(col1)
            tblURLType.Columns.Add(col2)

            Dim dr As System.Data.DataRow
            dr = tblURLType.NewRow()
            dr(0) = "None"
            dr(1) = 0
            tblURLType.Rows.Add(dr)

            Dim sData As New IG_Data("")
            Dim da As SqlClient.SqlDataAdapter = sData.GetDataAdapter("Select URLType, URLTypeID From URLType Order By URLType Asc", Nothing, Nothing, CommandType.Text, Nothing)
            da.Fill(tblURLType)
            sData.Dispose()

            ddURLType.DataSource = tblURLType
            ddURLType.DisplayMember = "URLType"
            ddURLType.ValueMember = "URLTypeID"
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Same layout as GetURLType, but without a Try, so any exception goes straight up to GetData's
    ''' handler.
    ''' </summary>
    Private Sub GetWidgetType()
        Dim tblWidgetType As New DataTable()
        Dim col1 As New DataColumn("WidgetType", GetType(String))
        Dim col2 As New DataColumn("WidgetTypeID", GetType(Int32))
        tblWidgetType.Columns.Add(col1)
        tblWidgetType.Columns.Add(col2)

        Dim dr As System.Data.DataRow
        dr = tblWidgetType.NewRow()
        dr(0) = "None"
        dr(1) = 0
        tblWidgetType.Rows.Add(dr)

        Dim sData As New IG_Data("")
        Dim da As SqlClient.SqlDataAdapter = sData.GetDataAdapter("Select WidgetType, WidgetTypeID From WidgetType Order By WidgetType Asc", Nothing, Nothing, CommandType.Text, Nothing)
        da.Fill(tblWidgetType)
        sData.Dispose()

        ddWidgetType.DataSource = tblWidgetType
        ddWidgetType.DisplayMember = "WidgetType"
        ddWidgetType.ValueMember = "WidgetTypeID"
    End Sub

    ''' <summary>
    ''' The radio buttons choose insert or update. Exceptions from SaveNewURL reach this handler,
    ''' while SaveUpdateURL logs its own.
    ''' </summary>
    Private Sub cmdSaveProfileURL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveProfileURL.Click
        Try
            If rdoNew.Checked = True Then
                SaveNewURL()
            Else
                SaveUpdateURL()
            End If
        Catch ex As Exception
            Dim myError As New IG_Error
            myError.ErrorDate = Date.Now.ToString
            myError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            myError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            myError.StackTrace = ex.StackTrace
            myError.ErrorMessage = ex.Message
            If Not (ex.InnerException Is Nothing) Then
                myError.InnerException = ex.InnerException.ToString()
            End If
            myError.FormName = Me.Name
            myError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub rdoNew_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoNew.CheckedChanged
        If rdoNew.Checked = True Then
            ' Bindings are broken before the boxes are cleared and the type is reset to "None", so
            ' the cleared values are not tied to the selected grid row.
            BreakURLDataBindings()
            txtProfileURL.Text = ""
            txtProfileURLID.Text = ""
            ddURLType.SelectedIndex = 0
        End If
    End Sub

    'Select URL datarow when clicked for editing
    Private Sub dgProfileURLs_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgProfileURLs.MouseClick
        ' Any click on the grid, even one that lands on no row, switches the panel to edit mode.
        ShowProfileURLForEdit()
        rdoEdit.Checked = True
    End Sub

    ''' <summary>
    ''' Each selected grid row's index is used directly as the binding position of "ProfileURL", so
    ''' the bound controls show that row. With several rows selected, the last one wins; with none
    ''' selected, the position does not change.
    ''' </summary>
    Private Sub ShowProfileURLForEdit()
        Dim index As Integer = 0
        Do
            If index > dgProfileURLs.DataRows.Count - 1 Then Exit Do
            If dgProfileURLs.DataRows(index).IsSelected = True Then
                Me.BindingContext(DsProfileURLs1, "ProfileURL").Position = index
            End If
            index += 1
        Loop
    End Sub

#End Region

End Class
