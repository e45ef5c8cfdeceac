' Collects the fields of a new directory listing for one profile and inserts it through IG_Listing
' once the user confirms the save. On load the connection string is set, and then GetSetup fills
' the listing-type, category, subcategory, user, state and entity lists and applies defaults from
' the license, the website folder and the membership level. Picking a category refills the
' subcategories, and the sort position sets the listing prefix. The two override check boxes
' enable their group boxes, and the profile override also copies the profile's contact data into
' the fields. After a save the profile's directory page cache is cleared and the form closes, and
' closing refreshes any open frmProfilesMain unless the form came from member activation.
Imports BelreNo
Imports System.Data.SqlClient
Imports SyvaLio


Partial Public Class frmListingInsert
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Backed by mbol_IsFromMemberActivation, which frmListingInsert_Close reads. Set it before the
    ''' form closes, because only True stops the refresh of frmProfilesMain.
    ''' </summary>
    Public Property IsFromMemberActivation() As Boolean
        Get
            Return mbol_IsFromMemberActivation
        End Get
        Set(ByVal value As Boolean)
            mbol_IsFromMemberActivation = value
        End Set
    End Property

    Private Sub frmListingInsert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This must come before GetSetup, because GetListingTypes opens SqlConnection1 while the
        ' lists are being filled.
        SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString

        GetSetup()

        ' Anchoring top-left with fixed locations puts both buttons at y 647, 140 pixels apart,
        ' and keeps them there when the form is resized.
        cmdSave.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        cmdCancel.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        cmdSave.Location = New Point(10, 647)
        cmdCancel.Location = New Point(150, 647)
    End Sub

    ''' <summary>
    ''' Runs on every close, including after Save and Cancel. It checks each open form by name and
    ''' calls GetProfileChildRecords(True, Nothing) on any form named frmProfilesMain.
    ''' </summary>
    Private Sub frmListingInsert_Close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Closed
        If Not mbol_IsFromMemberActivation Then
            For Each frm As Form In WC_WindowsFormApplication.ApplicationInstance.OpenForms()
                If frm.Name = "frmProfilesMain" Then
                    CType(frm, frmProfilesMain).GetProfileChildRecords(True, Nothing)
                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' The order matters: the listing-type lists must be bound before SetMembershipLevelDefaults
    ''' runs near the end, because that method sets SelectedValue on them.
    ''' </summary>
    Private Sub GetSetup()
        Dim clsSetup As New Belbenix.FormSetUp
        clsSetup.ApplyDefaults(Me)

        Dim cwtstate As New Belbenix.CALLANIXStateList
        cwtstate.PopulateDropDownListWithStates(ddState)


        'Add Listing Types
        Dim dt As DataTable = GetListingTypes()
        ddListingType.DataSource = dt
        ddListingType.DisplayMember = "ListingType"
        ddListingType.ValueMember = "ListingTypeID"

        'Add Listing Types to Details Listing Type

        Dim dt2 As DataTable = GetListingTypes()
        ' A second call builds a separate table, so the two combos do not share one binding
        ' position and can hold different selections.
        ddDetailsListingType.DataSource = dt2
        ddDetailsListingType.DisplayMember = "ListingType"
        ddDetailsListingType.ValueMember = "ListingTypeID"

        'Catetories
        GetCategories()

        'SubCategories
        If txtCategoryID.Text = "" Then
            ' An empty category ID becomes "0", so the Integer parameter of GetSubCategories gets
            ' a value it can convert. The list then holds the "None" row plus any subcategories
            ' stored under category 0.
            txtCategoryID.Text = "0"
        End If
        ' The text is converted to Integer here, so non-numeric text throws.
        GetSubCategories(txtCategoryID.Text)

        'Populate Users
        GetUsers()

        'GetProfileInfo
        GetProfileInfo()


        'Setup the settings
        Dim ig_settings As New IG_Settings
        ' The settings are loaded first so the lookup below has data to read. The
        ' "DIR_ShowMapLink" value becomes the starting state of the map check box.
        ig_settings.GetWebSettingsData()
        chkShowMap.Checked = ig_settings.GetWebSettingsValue("DIR_ShowMapLink")

        Dim licenseManager As WC_ProductLicenseManager = CType(WC_WindowsFormApplication.GetProductLicenseManager(), WC_ProductLicenseManager)

        ' Without entity management the combo and its label are only hidden, and cmdSave_Click
        ' still reads ddEntity.SelectedValue.
        If Not licenseManager.HasEntityManagement() Then
            ddEntity.Visible = False
            lblEntity.Visible = False
        End If

        ' The hidden CALLANIX fields are still read and saved, with whatever text they hold.
        If Not WC_ApplicationManager.ApplicationInstance.WebsiteRootIsCALLANIXFolder Then
            'Hide all CALLANIX specific items

            GroupBox4.Visible = False
            Label47.Visible = False
            txtShortDescr.Visible = False
            Label41.Visible = False
            Label43.Visible = False
            txtProductsAndServices.Visible = False
            Label42.Visible = False
            Label44.Visible = False

        End If

        ' check/set membership level customization
        If IsNumeric(txtProfileID.Text) Then
            ' Runs only when the profile ID text is numeric, and the string converts to the
            ' Integer parameter.
            SetMembershipLevelDefaults(txtProfileID.Text)
        End If

        'not licensed for sorting features
        If Not licenseManager.HasDirectorySorting() Then
            ' Hiding the combo does not stop ddSortPosition from setting txtListingPrefix, for
            ' example through a membership-level position override.
            Label23.Visible = False
            ddSortPosition.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Returns at once unless membership-level management is licensed. Otherwise it fetches the
    ''' profile's membership level and acts only when that level exists, has an ID above 0 and has
    ''' OverrideListingOptions set. Each nullable override goes to its control in its own empty
    ''' Catch, so a value the control rejects leaves that control as it was, and the later overrides
    ''' still apply.
    ''' </summary>
    Private Sub SetMembershipLevelDefaults(ProfileID As Integer)
        ' check/set membership level customization
        If Not WC_WindowsFormApplication.GetProductLicenseManager.HasMembershipLevelManagement Then Return

        Dim webAPIService As WebAPIClient = New WebAPIClient()

        Dim customization As TeltaTia.WC_MembershipLevel = webAPIService.Profiles.GetProfileMembershipLevel(ProfileID)

        If customization IsNot Nothing AndAlso customization.MembershipLevelId > 0 Then
            If customization.OverrideListingOptions Then
                Try
                    If customization.ListingResultsTypeOverride.HasValue Then
                        ddListingType.SelectedValue = customization.ListingResultsTypeOverride.Value
                    End If
                Catch

                End Try

                Try
                    If customization.ListingDetailTypeOverride.HasValue Then
                        ddDetailsListingType.SelectedValue = customization.ListingDetailTypeOverride.Value
                    End If
                Catch

                End Try

                Try
                    If customization.ListingPositionOverride.HasValue Then
                        ' This override is an index, not a value. For example, 3 selects the
                        ' fourth entry, which fires ddSortPosition_SelectedIndexChanged and sets
                        ' the prefix to "ZW".
                        ddSortPosition.SelectedIndex = customization.ListingPositionOverride.Value
                    End If
                Catch

                End Try


            End If
        End If
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Closing raises Closed, so cancelling also refreshes frmProfilesMain unless the form came
        ' from member activation.
        Me.Close()
    End Sub


    ''' <summary>
    ''' Builds an in-memory table that starts with a "None" row of ID 0, followed by every
    ''' ListingType row sorted by name, so both listing-type combos have a choice meaning no type.
    ''' Exceptions are rethrown to GetSetup.
    ''' </summary>
    Private Function GetListingTypes() As DataTable
        Try
            Dim dt As New DataTable

            Dim iListingTypeID As New DataColumn("ListingTypeID", GetType(Integer))
            Dim sListingType As New DataColumn("ListingType", GetType(String))


            dt.Columns.Add(iListingTypeID)
            dt.Columns.Add(sListingType)

            Dim dr As DataRow
            dr = dt.NewRow
            dr.Item("ListingTypeID") = 0
            dr.Item("ListingType") = "None"
            dt.Rows.Add(dr)

            SqlCommand1.CommandText = "SELECT ListingTypeID, ListingType FROM ListingType ORDER BY ListingType ASC"
            SqlConnection1.Open()
            Dim dtr As SqlDataReader
            dtr = SqlCommand1.ExecuteReader
            While dtr.Read
                dr = dt.NewRow
                ' The ID goes through ToString and then CInt, so a NULL ListingTypeID gives an
                ' empty string and CInt throws.
                dr.Item("ListingTypeID") = CInt(dtr("ListingTypeID").ToString)
                dr.Item("ListingType") = dtr("ListingType").ToString

                dt.Rows.Add(dr)
            End While
            dtr.Close()
            SqlConnection1.Close()


            Return dt


        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Refills the ListingCategory table of the typed dataset, sorted by name. Unlike the
    ''' subcategory list, no "None" row is added. Errors whose message contains "Invalid Atempt to
    ''' NextResult" are ignored. Any other error is recorded through IG_Error and shown, and the
    ''' connection is closed in Finally either way.
    ''' </summary>
    Private Sub GetCategories()
        Try
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
            ' Fill appends rows, so the table is cleared first so a repeat call does not add
            ' duplicates.
            Me.DsCategoryAndSubCategory1.Tables("ListingCategory").Clear()
            Me.daListingCategory.SelectCommand.CommandText = "Select CategoryID, Category From ListingCategory Order By Category ASC"
            Me.daListingCategory.Fill(Me.DsCategoryAndSubCategory1.Tables("ListingCategory"))

        Catch ex As Exception
            ' InStr returns the match position, and any non-zero position counts as True.
            If InStr(ex.Message, "Invalid Atempt to NextResult") Then
                'Do Nothing

            Else
                Dim clsError As New IG_Error()
                clsError.ErrorDate = Date.Now.ToString
                clsError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                clsError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                clsError.StackTrace = ex.StackTrace
                clsError.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then
                    clsError.InnerException = ex.InnerException.ToString
                End If
                clsError.FormName = Me.Name
                clsError.RecordError()
                System.Windows.Forms.MessageBox.Show(ex.Message & ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Called from GetSetup and on every ddCategory change. It clears the table, adds "None" with
    ''' ID 0, and then appends the chosen category's subcategories sorted by name. For example, a
    ''' category with two subcategories gives three rows with "None" first.
    ''' </summary>
    Private Sub GetSubCategories(ByVal iCategoryID As Integer)
        Try

            Me.DsCategoryAndSubCategory1.Tables("ListingSubCategory").Clear()
            Dim drTemp As DataRow = Me.DsCategoryAndSubCategory1.Tables("ListingSubCategory").NewRow
            drTemp.Item("SubCategory") = "None"
            drTemp.Item("SubCategoryID") = 0
            Me.DsCategoryAndSubCategory1.Tables("ListingSubCategory").Rows.Add(drTemp)
            ' The parameter is an Integer, so only digits (and a minus sign) reach the SQL text.
            Me.daListingSubCategory.SelectCommand.CommandText = "Select SubCategoryID, SubCategory From ListingSubCategory WHERE CategoryID = " & iCategoryID.ToString & " Order By SubCategory ASC"
            Me.daListingSubCategory.Fill(Me.DsCategoryAndSubCategory1.Tables("ListingSubCategory"))
            If Me.DsCategoryAndSubCategory1.Tables("ListingSubCategory").Rows.Count = 0 Then
                txtSubCategoryID.Text = "0"
            End If
        Catch ex As Exception
            If InStr(ex.Message, "Invalid Atempt to NextResult") Then
                'Do Nothing
            Else
                Dim clsError As New IG_Error()
                clsError.ErrorDate = Date.Now.ToString
                clsError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                clsError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                clsError.StackTrace = ex.StackTrace
                clsError.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then
                    clsError.InnerException = ex.InnerException.ToString
                End If
                clsError.FormName = Me.Name
                clsError.RecordError()
                System.Windows.Forms.MessageBox.Show(ex.Message & ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the seller list: a "None" row with user number 0, then active users sorted by name.
    ''' Items are set by position, where column 0 is the username and column 1 the number, in the
    ''' same order as the query. Exceptions are rethrown after the connection is closed.
    ''' </summary>
    Private Sub GetUsers()
        Try
            Me.DsUserPickList1.Clear()
            Dim drTemp As DataRow
            drTemp = Me.DsUserPickList1.Tables(0).NewRow
            drTemp.Item(0) = "None"
            drTemp.Item(1) = 0
            Me.DsUserPickList1.Tables(0).Rows.Add(drTemp)
            Me.daUserPickList.SelectCommand.CommandText = "Select Username, UserNum from Users Where Inactive = 0 Order By Username ASC"
            Me.daUserPickList.Fill(Me.DsUserPickList1)

            If Me.DsUserPickList1.Tables(0).Rows.Count > 0 Then
                ' Index 0 is the "None" row, so a listing saved without a seller gets SoldBy 0
                ' through CInt in cmdSave_Click.
                ddSoldBy.SelectedIndex = 0

            End If
        Catch ex As Exception
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Runs only when txtProfileID holds non-blank text. It reads ASF and DBA for that profile,
    ''' shows ASF in upper case, and uses a non-blank DBA as the display name. It then binds
    ''' ddEntity to the profile's entities. CInt turns non-numeric text into an exception that goes
    ''' back to GetSetup.
    ''' </summary>
    Private Sub GetProfileInfo()

        Try
            If Not Trim(txtProfileID.Text) = "" Then
                Dim dm As New IG_Data
                dm.OpenDataReader("Select ASF, DBA from Profile Where ProfileID = " & CInt(txtProfileID.Text).ToString)
                While dm.DataReader.Read
                    lblASF.Text = dm.DataReader("ASF").ToString.ToUpper
                    If Not dm.DataReader("DBA").ToString.Trim = "" Then
                        txtDisplayName.Text = (dm.DataReader("DBA").ToString)
                    End If
                End While
                dm.CloseDataReader()
                dm.Dispose()

                Dim clsEntity As New IG_Entity
                clsEntity.DataBindDropDownListToProfileEntityTable(ddEntity, txtProfileID.Text)

            End If

        Catch ex As Exception
            Throw ex
        End Try


    End Sub
    ''' <summary>
    ''' The wait cursor is set before the confirmation, and the DialogResult is compared by its
    ''' text, "Yes". The code builds IG_Listing from the controls, with check boxes mapped to 1 or
    ''' 0, and shows the text returned by InsertListing. Any exception during building or inserting
    ''' is recorded and shown, and the form stays open. The cursor is reset on every path.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor
        Dim strString As String
        strString = System.Windows.Forms.MessageBox.Show("Are you sure you want to save this listing?", "Message", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Information).ToString
        If strString = "Yes" Then
            Try
                Dim clsListing As New IG_Listing


                clsListing.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                clsListing.City = txtCity.Text
                clsListing.Directions = txtDirections.Text
                clsListing.Email = txtEmail.Text
                If Me.chkPrimaryListing.Checked = True Then
                    clsListing.PrimaryListing = 1
                Else
                    clsListing.PrimaryListing = 0
                End If
                If chkWebListing.Checked = True Then
                    clsListing.WebListing = 1
                Else
                    clsListing.WebListing = 0
                End If
                If chkPrintListing.Checked = True Then
                    clsListing.PrintListing = 1
                Else
                    clsListing.PrintListing = 0
                End If
                If Me.chkActive.Checked = True Then
                    clsListing.Active = 1
                Else
                    clsListing.Active = 0
                End If
                ' An empty or non-numeric profile ID throws here and goes to the Catch, so nothing
                ' is inserted.
                clsListing.ProfileID = CInt(Me.txtProfileID.Text)
                clsListing.SoldBy = CInt(ddSoldBy.SelectedValue)
                clsListing.State = ddState.Text
                If Trim(Me.txtSubCategoryID.Text) = "" Then
                    clsListing.SubCategoryID = 0
                Else
                    clsListing.SubCategoryID = CInt(Me.txtSubCategoryID.Text)
                End If
                clsListing.Website = txtWebsite.Text
                clsListing.Zip = txtZip.Text
                clsListing.ZipExt = txtZipExt.Text

                clsListing.URLRedirect = Me.txtURLRedirect.Text

                clsListing.Keywords = Me.txtKeywords.Text

                ' Assigned without CInt, so it relies on implicit conversion of the selected
                ' value.
                clsListing.ListingTypeID = ddListingType.SelectedValue

                clsListing.DetailsListingTypeID = CInt(ddDetailsListingType.SelectedValue)


                If Me.chkActive.Checked = True Then
                    clsListing.Active = 1
                Else
                    clsListing.Active = 0
                End If
                clsListing.Address1 = txtAddress1.Text
                clsListing.Address2 = txtAddress2.Text
                clsListing.BusinessLogo = txtBusinessLogo.Text
                clsListing.CategoryID = txtCategoryID.Text
                clsListing.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                clsListing.City = txtCity.Text
                clsListing.DateChanged = Date.Now.ToString
                clsListing.DateCreated = Date.Now.ToString
                clsListing.Descr = txtDescr.Text
                clsListing.DateExpires = Me.dteExpires.Value.ToShortDateString
                If Me.chkDefaultAppearance.Checked = True Then
                    clsListing.DefaultAppearance = 1
                Else
                    clsListing.DefaultAppearance = 0
                End If
                clsListing.Descr = txtDescr.Text
                clsListing.Directions = txtDirections.Text
                clsListing.Email = txtEmail.Text
                If Me.chkExpires.Checked = True Then
                    clsListing.Expires = 1
                Else
                    clsListing.Expires = 0
                End If

                clsListing.HighLightBoxColor = Me.txtHighlightBoxColor.Text
                clsListing.HTMLOverride = txtHTMLOverride.Text
                clsListing.Latituide = Me.txtLatitude.Text
                clsListing.Longitude = Me.txtLongitude.Text
                clsListing.ListingBorderColor = Me.txtListingBorderColor.Text
                ' Both sizes go through CInt, so an empty box makes the save fail in the Catch.
                ' cmdFontStyle_Click fills txtListingFontSize; for example, 10.5 rounds to even
                ' and is stored as 10.
                clsListing.ListingBorderSize = CInt(Me.ddListingBorderSize.Text)
                clsListing.ListingFontColor = Me.txtListingFontColor.Text
                clsListing.ListingFontSize = CInt(Me.txtListingFontSize.Text)
                clsListing.ListingFontStyle = Me.txtListingFontStyle.Text
                clsListing.ListingNotes = Me.txtListingNotes.Text
                clsListing.ListingPrefix = Me.txtListingPrefix.Text
                clsListing.Longitude = Me.txtLongitude.Text
                clsListing.MapPage = Me.txtMapPage.Text
                If chkPrimaryListing.Checked = True Then
                    clsListing.PrimaryListing = 1
                Else
                    clsListing.PrimaryListing = 0
                End If
                If Me.chkPrintListing.Checked = True Then
                    clsListing.PrintListing = 1
                Else
                    clsListing.PrintListing = 0
                End If
                clsListing.ProfileID = CInt(Me.txtProfileID.Text)
                If chkShowAddress.Checked = True Then
                    clsListing.ShowAddress = 1
                Else
                    clsListing.ShowAddress = 0
                End If
                If chkShowBusinessDescription.Checked = True Then
                    clsListing.ShowBusinessDescription = 1
                Else
                    clsListing.ShowBusinessDescription = 0
                End If
                If chkShowEmail.Checked = True Then
                    clsListing.ShowEmail = 1
                Else
                    clsListing.ShowEmail = 0
                End If
                If chkShowFax.Checked = True Then
                    clsListing.ShowFax = 1
                Else
                    clsListing.ShowFax = 0
                End If
                If chkShowMap.Checked = True Then
                    clsListing.ShowMap = 1
                Else
                    clsListing.ShowMap = 0
                End If
                If Me.chkShowPhone.Checked = True Then
                    clsListing.ShowPhone = 1
                Else
                    clsListing.ShowPhone = 0
                End If
                If chkShowWebsite.Checked = True Then
                    clsListing.ShowWebURL = 1
                Else
                    clsListing.ShowWebURL = 0
                End If
                clsListing.SoldBy = CInt(ddSoldBy.SelectedValue)
                clsListing.State = ddState.Text
                clsListing.URLRedirect = Me.txtURLRedirect.Text
                If Me.chkWebListing.Checked = True Then
                    clsListing.WebListing = 1
                Else
                    clsListing.WebListing = 0
                End If
                clsListing.Website = txtWebsite.Text
                clsListing.Zip = txtZip.Text
                clsListing.ZipExt = txtZipExt.Text
                clsListing.DisplayName = txtDisplayName.Text
                clsListing.Phone = txtPhone.Text
                clsListing.Phone2 = txtPhone2.Text


                clsListing.ShortDescr = txtShortDescr.Text
                clsListing.ProductsAndServices = txtProductsAndServices.Text

                clsListing.Fax = txtFax.Text

                clsListing.Rep = txtRep.Text

                '------------------------------------------------------
                ' Profile/System Overrides
                '------------------------------------------------------
                clsListing.OverrideProfileSettings = CInt(chkOverrideProfile.Checked)
                ' CInt of a Boolean gives -1 for True and 0 for False, so these two fields store
                ' -1 when checked, unlike the 1 or 0 from the If blocks above.
                clsListing.OverrideSystemSettings = CInt(chkOverrideSystem.Checked)

                ' Read even when the entity combo is hidden. With nothing selected, SelectedValue
                ' is Nothing and CInt gives 0.
                clsListing.EntityID = CInt(ddEntity.SelectedValue)

                ' This combo gets a data source only when the profile override was checked and
                ' related profiles were found. Otherwise CInt of its Nothing value gives 0.
                clsListing.RelatedProfileIdOverride = CInt(ddRelatedProfileOverride.SelectedValue)

                MessageBox.Show(clsListing.InsertListing(Nothing, Nothing), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Dim dirManager As WC_DirectoryManager = New WC_DirectoryManager()
                ' Passes the saved profile ID, wrapped as a one-item list, to clear that profile's
                ' directory page cache.
                dirManager.ClearDirectoryPagesCacheForProfileListFireAndForget(WC_ListHelper.ConvertIntegerToListOfInteger(clsListing.ProfileID))

                ' Closing raises Closed, which refreshes frmProfilesMain unless the form came from
                ' member activation.
                Me.Close()
            Catch ex As Exception
                Dim clsError As New IG_Error()
                clsError.ErrorDate = Date.Now.ToString
                clsError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                clsError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                clsError.StackTrace = ex.StackTrace
                clsError.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then
                    clsError.InnerException = ex.InnerException.ToString
                End If
                clsError.FormName = Me.Name
                clsError.RecordError()
                System.Windows.Forms.MessageBox.Show(ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' The dialog result is not checked, so cancelling still writes the dialog's current color.
    ''' ToHtml gives a name for named colors and a # hex value for others.
    ''' </summary>
    Private Sub cmdColorHighlightBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorHighlightBox.Click
        ColorDialog1.ShowDialog()
        txtHighlightBoxColor.Text = System.Drawing.ColorTranslator.ToHtml(ColorDialog1.Color)
    End Sub

    Private Sub cmdColorFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorFont.Click
        ColorDialog1.ShowDialog()
        txtListingFontColor.Text = System.Drawing.ColorTranslator.ToHtml(ColorDialog1.Color)
    End Sub

    Private Sub cmdColorBorder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorBorder.Click
        ColorDialog1.ShowDialog()
        txtListingBorderColor.Text = System.Drawing.ColorTranslator.ToHtml(ColorDialog1.Color)
    End Sub

    ''' <summary>
    ''' Turns the chosen font into style text. For example, Arial bold 12 gives "FONT-FAMILY:
    ''' Arial;FONT-WEIGHT: bold;FONT-STYLE: none;FONT-SIZE:12pt". It also copies the size into
    ''' txtListingFontSize, which the save converts with CInt.
    ''' </summary>
    Private Sub cmdFontStyle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFontStyle.Click
        FontDialog1.ShowColor = False
        FontDialog1.ShowApply = False
        FontDialog1.ShowEffects = False
        FontDialog1.ShowDialog()

        Dim sfont_Weight As String
        If FontDialog1.Font.Bold = True Then
            sfont_Weight = "FONT-WEIGHT: bold"
        Else
            sfont_Weight = "FONT-WEIGHT: normal"
        End If

        Dim sfont_Style As String
        If FontDialog1.Font.Italic = True Then
            sfont_Style = "FONT-STYLE: italic"
        Else
            sfont_Style = "FONT-STYLE: none"
        End If

        Dim sfontSize As String
        sfontSize = "FONT-SIZE:" & FontDialog1.Font.Size.ToString & "pt"
        txtListingFontSize.Text = FontDialog1.Font.Size.ToString


        txtListingFontStyle.Text = "FONT-FAMILY: " & FontDialog1.Font.Name.ToString & ";" & sfont_Weight & ";" & sfont_Style & ";" & sfontSize

    End Sub


    ''' <summary>
    ''' Indexes 0 to 9 map to "ZZ" down to "ZQ", with the second letter stepping back one letter per
    ''' index, so 2 gives "ZX". Any other index, including -1 for no selection, gives "ZZ".
    ''' </summary>
    Private Sub ddSortPosition_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddSortPosition.SelectedIndexChanged
        Select Case ddSortPosition.SelectedIndex
            Case Is = 0
                txtListingPrefix.Text = "ZZ"
            Case Is = 1
                txtListingPrefix.Text = "ZY"
            Case Is = 2
                txtListingPrefix.Text = "ZX"
            Case Is = 3
                txtListingPrefix.Text = "ZW"
            Case Is = 4
                txtListingPrefix.Text = "ZV"
            Case Is = 5
                txtListingPrefix.Text = "ZU"
            Case Is = 6
                txtListingPrefix.Text = "ZT"
            Case Is = 7
                txtListingPrefix.Text = "ZS"
            Case Is = 8
                txtListingPrefix.Text = "ZR"
            Case Is = 9
                txtListingPrefix.Text = "ZQ"
            Case Else
                txtListingPrefix.Text = "ZZ"
        End Select
    End Sub

    ''' <summary>
    ''' Only enables or disables the controls in GroupBox1; the save still reads their values.
    ''' </summary>
    Private Sub chkDefaultAppearance_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDefaultAppearance.CheckedChanged
        If Me.chkDefaultAppearance.Checked = True Then
            Me.GroupBox1.Enabled = False
        Else
            Me.GroupBox1.Enabled = True
        End If
    End Sub

    Private Sub ddCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddCategory.SelectedIndexChanged
        ' SelectedValue is an Object and is converted to the Integer parameter of
        ' GetSubCategories.
        GetSubCategories(ddCategory.SelectedValue)
    End Sub

    ''' <summary>
    ''' When checked, the group is enabled and the profile row fills the contact fields. A non-blank
    ''' DBA replaces ReportName as the display name. Related profiles are then bound with a "--
    ''' Blank --" entry of ID 0 first, and the main-contact relation is selected when it is in the
    ''' list. When unchecked, the group is disabled, the fields are cleared and the related-profile
    ''' selection is removed.
    ''' </summary>
    Private Sub chkOverrideProfile_CheckedChanged(sender As Object, e As EventArgs) Handles chkOverrideProfile.CheckedChanged
        If Me.chkOverrideProfile.Checked Then
            Me.grpProfileOverrides.Enabled = True

            'Setup Override values
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            ' CInt throws on a non-numeric profile ID before any query runs.
            SqlCommand1.CommandText = "Select * from Profile Where ProfileID = " & CInt(txtProfileID.Text).ToString
            SqlConnection1.Open()
            Dim dtrProfile As SqlDataReader
            dtrProfile = SqlCommand1.ExecuteReader
            While dtrProfile.Read()
                txtDisplayName.Text = dtrProfile("ReportName").ToString()
                If Not Trim(dtrProfile("DBA").ToString()) = "" Then
                    txtDisplayName.Text = dtrProfile("DBA").ToString()
                End If

                txtAddress1.Text = dtrProfile("Address1").ToString()
                txtAddress2.Text = dtrProfile("Address2").ToString()
                txtCity.Text = dtrProfile("City").ToString()
                ddState.Text = dtrProfile("State").ToString()
                txtZip.Text = dtrProfile("Zip").ToString()
                txtZipExt.Text = dtrProfile("ZipExt").ToString()
                txtEmail.Text = dtrProfile("Email").ToString()
                txtWebsite.Text = dtrProfile("Website").ToString()
                txtPhone.Text = dtrProfile("WorkPhone").ToString()
                txtFax.Text = dtrProfile("Fax").ToString()
            End While
            dtrProfile.Close()
            SqlConnection1.Close()

            Dim profileId As Integer = 0
            ' TryParse leaves 0 on failure, but at this point the CInt above has already accepted
            ' the text.
            Integer.TryParse(txtProfileID.Text, profileId)
            Dim mgrProfile As WC_ProfileManager = New WC_ProfileManager()
            mgrProfile.ProfileListMappingFieldListScope = WC_ProfileManager.ProfileListObjectMappingFieldListScope.Moderate

            Dim mgrRelations As WC_ProfileRelationManager = New WC_ProfileRelationManager()
            Dim listRelations = mgrRelations.GetProfileRelationsListByProfileID(New List(Of Integer) From {profileId})

            If listRelations IsNot Nothing AndAlso listRelations.Any Then
                Dim listProfiles = mgrProfile.GetProfiles(listRelations.Select(Function(x) x.RelProfileID).ToList())

                If listProfiles IsNot Nothing AndAlso listProfiles.Any Then

                    'add in blank entry at first position of list, since it is possible for none to be the valid choice
                    listProfiles.Insert(0, New WelviNo.WC_Profile() With {.ProfileId = 0, .ReportName = "-- Blank --"})

                    ddRelatedProfileOverride.DataSource = listProfiles
                    ddRelatedProfileOverride.DisplayMember = "ReportName"
                    ddRelatedProfileOverride.ValueMember = "ProfileId"

                    ' FirstOrDefault takes the first relation marked MainContact, or Nothing if
                    ' none is marked.
                    Dim mainRelation = listRelations.FirstOrDefault(Function(x) x.MainContact)

                    'since the relation exists and default dropDownList exists
                    If mainRelation IsNot Nothing AndAlso listProfiles.Any(Function(x) x.ProfileId = mainRelation.RelProfileID) Then
                        ' Selection is set only when the main contact's profile is in the bound
                        ' list; otherwise it stays on the first entry.
                        ddRelatedProfileOverride.SelectedValue = mainRelation.RelProfileID
                    End If
                End If
            End If


        Else
            Me.grpProfileOverrides.Enabled = False

            Me.txtDisplayName.Text = ""
            Me.txtAddress1.Text = ""
            Me.txtAddress2.Text = ""
            Me.txtCity.Text = ""
            Me.ddState.Text = ""
            Me.txtZip.Text = ""
            Me.txtZipExt.Text = ""
            Me.txtEmail.Text = ""
            Me.txtWebsite.Text = ""
            Me.txtPhone.Text = ""
            Me.txtFax.Text = ""

            Me.ddRelatedProfileOverride.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Only toggles whether the group can be edited; the save reads the system override check box
    ''' either way.
    ''' </summary>
    Private Sub chkOverrideSystem_CheckedChanged(sender As Object, e As EventArgs) Handles chkOverrideSystem.CheckedChanged
        If Me.chkOverrideSystem.Checked Then
            Me.grpSystemOverrides.Enabled = True

        Else
            Me.grpSystemOverrides.Enabled = False
        End If
    End Sub
End Class
