' Edits the listings of one profile in a bound form: on load it fills lookup drop-downs and the
' listing grid from the database, then lets the user move through the bound Listing rows, pick
' colors and fonts, and save, create or delete listings. Lookup tables are read through the shared
' SqlConnection1/SqlCommand1 and the form's data adapters, and GetListings refills DsListing1 and
' restores the binding position. Saving runs UpdateListingTable, which walks the changed rows to
' clear directory, location and system URL caches, writes through daListings, sets the primary
' listing and can hand listing IDs to a background worker. The mbol_IntialLoadFinished flag is
' False while data is reloaded or saved and True afterwards, so the order of steps in GetSetUp
' matters.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web.Mail
Imports BelreNo


Partial Public Class frmListingsMain
    Inherits WC_WindowsForm

#Region "Class Properties"

#End Region

#Region "Form Methods"

    ''' <summary>
    ''' All lookup and grid data is loaded once, when the form loads, through GetSetUp.
    ''' </summary>
    Private Sub frmListingsMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        GetSetUp()

    End Sub

    ''' <summary>
    ''' On close, each open form named frmProfilesMain is told to reload its child records, the same
    ''' refresh cmdSave_Click does after a save.
    ''' </summary>
    Private Sub frmListingsMain_Close(sender As Object, e As EventArgs) Handles Me.Closed

        Dim objFrm As Form

        ' Forms are matched by their Name property, so every open instance with that name is
        ' refreshed and forms with other names are skipped.
        For Each objFrm In WC_WindowsFormApplication.ApplicationInstance.OpenForms
            If objFrm.Name = "frmProfilesMain" Then
                DirectCast(objFrm, frmProfilesMain).GetProfileChildRecords(True, Nothing)
            End If
        Next
    End Sub

#End Region

    ''' <summary>
    ''' Order matters here: the drop-downs are bound before GetListings fills DsListing1, and the
    ''' entity drop-down reads EntityID from the current Listing row, so it must come after the grid
    ''' is filled. The load flag is set True only after this data is in place and before the
    ''' category names are resolved.
    ''' </summary>
    Private Sub GetSetUp()

        '-------------------------------------------------------------------------------
        'Apply form defaults
        '-------------------------------------------------------------------------------
        Dim frmSetUp As New FormSetUp
        frmSetUp.ApplyDefaults(Me)

        '-------------------------------------------------------------------------------
        'Populate some global variables
        '-------------------------------------------------------------------------------
        Dim objVirtualURL As New IG_WebUtilities
        ' Stores the website root folder in a form-level field for later use.
        mstr_WebsiteRootFolder = objVirtualURL.GetWebsiteRootFolder()

        ' Fills ddState with states, then drops the helper reference.
        Dim objStateList As New CALLANIXStateList
        objStateList.PopulateDropDownListWithStates(ddState)
        objStateList = Nothing

        '-------------------------------------------------------------------------------
        'Listing
        '-------------------------------------------------------------------------------
        'Types

        Dim dt As DataTable
        ' A separate table is built for each combo box; if both were bound to one table they would
        ' share a currency manager in this BindingContext and change selection together.
        dt = GetListingTypes()

        ddListingType.DataSource = dt
        ddListingType.DisplayMember = "ListingType"
        ddListingType.ValueMember = "ListingTypeID"

        Dim dt2 As DataTable
        dt2 = GetListingTypes()
        ddDetailsListingType.DataSource = dt2
        ddDetailsListingType.DisplayMember = "ListingType"
        ddDetailsListingType.ValueMember = "ListingTypeID"

        'Insert / Update Drop down lists
        GetUsers()
        GetListingPrefixValues()

        'Listing Grid
        GetListings(txtSQLText.Text)

        ' Looks up the profile name from the ID held in txtProfileID.
        GetProfileName(txtProfileID.Text)

        'populate related profile drop down list
        Call populateRelatedProfileList(False)

        'Populate Profile Entity
        Dim objProdLicMgr As BelreNo.WC_ProductLicenseManager = WC_WindowsFormApplication.GetProductLicenseManager
        ' With entity management licensed, ddEntity is bound to the profile's entities and set to
        ' the current listing's EntityID; without it, the drop-down and its label are hidden.
        If objProdLicMgr.HasEntityManagement Then
            Dim objEntity As New IG_Entity
            objEntity.DataBindDropDownListToProfileEntityTable(ddEntity, txtProfileID.Text)
            ' Expects at least one Listing row with a non-null EntityID; an empty table or a
            ' DBNull value makes this line throw.
            ddEntity.SelectedValue = CInt(DsListing1.Tables(0).Rows(Me.BindingContext(DsListing1, "Listing").Position())("EntityID"))
        Else
            ddEntity.Visible = False
            lblEntity.Visible = False
        End If

        'SUPER IMPORTANT - ALLOWS FORM TO DO ANYTHING:
        mbol_IntialLoadFinished = True

        '-------------------------------------------------------------------------------
        'Set the category drop down lists to the default.  This also fires the category change event, which updates the sub category.
        '-------------------------------------------------------------------------------
        If String.IsNullOrWhiteSpace(txtSubCategoryID.Text) Then
            ' An empty sub-category box is set to 0, the same ID the None rows use, so
            ' GetSubCategoryName always receives a number.
            txtSubCategoryID.Text = 0
        End If
        ' Category names are resolved after the load flag is True.
        GetCategoryName(txtCategoryID.Text)
        GetSubCategoryName(txtSubCategoryID.Text)


        '-------------------------------------------------------------------------------
        'Hide some stuff unless our Belbenix folder is the CALLANIX website
        '-------------------------------------------------------------------------------
        If WC_ApplicationManager.ApplicationInstance.WebsiteRootIsCALLANIXFolder = False Then
            ' These description and products-and-services controls are shown only when the website
            ' root is the CALLANIX folder.
            GroupBox4.Visible = False
            Label39.Visible = False
            txtShortDescr.Visible = False
            Label35.Visible = False
            Label43.Visible = False
            txtProductsAndServices.Visible = False
            label13.Visible = False
            Label44.Visible = False
        End If

        ' Without the directory-sorting license, the sort position drop-down and its label are
        ' hidden.
        If objProdLicMgr.HasDirectorySorting = False Then
            Label23.Visible = False
            ddSortPosition.Visible = False
        End If

    End Sub


#Region "Listing Methods"

    ''' <summary>
    ''' Row 0 always holds ID 0, with the database rows after it sorted by name; for types "Retail"
    ''' and "Auto" the table reads None (0), Auto, Retail. SqlConnection1 must be closed on entry,
    ''' because Open is called here.
    ''' </summary>
    Private Function GetListingTypes() As DataTable

        Try

            '-------------------------------------------------------------------------------
            'This function copies the Listing Types table, and adds the word None at the
            'very top.  This is important, because it allows us to assign a blank listing
            'type, which is important for the deleting of listing types (listings can't ever
            'point to a listing type that is deleted.)
            '
            'This function is used in data binding
            '-------------------------------------------------------------------------------

            'Create the table
            Dim dt As New DataTable()
            Dim dc1, dc2 As DataColumn
            dc1 = New DataColumn("ListingTypeID", GetType(Integer))
            dc2 = New DataColumn("ListingType", GetType(String))
            dt.Columns.Add(dc1)
            dt.Columns.Add(dc2)

            'Create the first row
            Dim dr1 As DataRow = dt.NewRow()
            dr1("ListingTypeID") = 0
            dr1("ListingType") = "None"
            dt.Rows.Add(dr1)


            SqlCommand1.CommandText = "SELECT ListingTypeID, ListingType FROM ListingType ORDER BY ListingType ASC"
            SqlConnection1.Open()
            Dim dr As SqlDataReader
            dr = SqlCommand1.ExecuteReader()

            Do While dr.Read()
                dr1 = dt.NewRow()
                dr1("ListingTypeID") = CInt(dr("ListingTypeID").ToString)
                dr1("ListingType") = dr("ListingType").ToString
                dt.Rows.Add(dr1)
            Loop
            dr.Close()
            SqlConnection1.Close()

            Return dt

        Catch ex As Exception
            Throw ex
        End Try


    End Function


    ''' <summary>
    ''' The whole grid query is whatever sSQLText holds, which callers take from txtSQLText. The
    ''' load flag is False while rows are replaced and is restored in both the Try block and
    ''' Finally.
    ''' </summary>
    Private Sub GetListings(ByVal sSQLText As String)

        Try
            mbol_IntialLoadFinished = False


            '---------------------------------------------------------------------------------------
            'Grab the listings table so we can reset the position back to what it was, after we
            'refresh the tables soure.
            '---------------------------------------------------------------------------------------
            Dim intSelectedItem As Integer = 0

            ' Remembers the index, not the record: if the user was on position 7 and the refill
            ' returns only 4 rows, the CurrencyManager clamps the position to 3.
            If Not Me.BindingContext(DsListing1, "Listing") Is Nothing Then
                intSelectedItem = Me.BindingContext(DsListing1, "Listing").Position
            End If

            '---------------------------------------------------------------------------------------
            'Clear and refill the data table
            '---------------------------------------------------------------------------------------
            DsListing1.Clear()

            ' The adapter's select text is replaced on every call, so the adapter keeps the last
            ' query that was run.
            daListings.SelectCommand.CommandText = sSQLText
            daListings.Fill(DsListing1)

            '---------------------------------------------------------------------------------------
            'After the table is refilled, reset where we are in the collection
            '---------------------------------------------------------------------------------------
            If Not Me.BindingContext(DsListing1, "Listing") Is Nothing Then
                Me.BindingContext(DsListing1, "Listing").Position() = intSelectedItem
            End If

            mbol_IntialLoadFinished = True

        Catch ex As Exception
            ' Errors whose message contains "NextResult" are silently ignored; every other error
            ' is logged through IG_Error with the user, database and stack trace, then shown in a
            ' message box.
            If InStr(ex.Message, "NextResult") > 0 Then

            Else
                Dim ewl As New IG_Error
                ewl.ErrorDate = Date.Now.ToString
                ewl.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                ewl.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                ewl.StackTrace = ex.StackTrace
                ewl.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then
                    ewl.InnerException = ex.InnerException.ToString
                End If
                ewl.FormName = Me.Name
                ewl.RecordError()
                System.Windows.Forms.MessageBox.Show(ex.GetBaseException().ToString(),
                                                    "Message", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)

            End If

        Finally
            ' Runs on success and on error, so the flag ends True and the shared connection ends
            ' closed either way.
            mbol_IntialLoadFinished = True
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

        End Try

    End Sub


    ''' <summary>
    ''' Loads only active users, sorted by name; when at least one row comes back, the first entry
    ''' of ddSoldBy is selected.
    ''' </summary>
    Private Sub GetUsers()

        Try


            DsUserPickList1.Clear()
            daUserPickList.SelectCommand.CommandText = "Select Username, UserNum from Users Where Inactive = 0 Order By Username ASC"
            daUserPickList.Fill(DsUserPickList1)

            If DsUserPickList1.Tables(0).Rows.Count > 0 Then
                ddSoldBy.SelectedIndex = 0
            End If

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Sub


    ''' <summary>
    ''' The None row (CategoryID 0) is added to the cleared table before Fill, so it stays first,
    ''' above the database categories sorted by name. UpdateListingTable looks up category names in
    ''' this table.
    ''' </summary>
    Private Sub GetCategories()
        Try


            DsCategoryPickList1.Clear()

            Dim dr As DataRow
            dr = DsCategoryPickList1.Tables(0).NewRow
            dr("Category") = "None"
            dr("CategoryID") = 0

            DsCategoryPickList1.Tables(0).Rows.Add(dr)

            daListingCategory.SelectCommand.CommandText = "Select * From ListingCategory Order By Category ASC"
            daListingCategory.Fill(DsCategoryPickList1)

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try


    End Sub

    ''' <summary>
    ''' Same pattern as GetCategories, but filtered to a single category. The Integer argument
    ''' becomes part of the SQL text, giving for example "Where CategoryID = 12".
    ''' </summary>
    Private Sub GetSubCategories(ByVal CategoryID As Integer)

        Try


            DsSubCategoryPickList1.Clear()

            Dim dr As DataRow
            dr = DsSubCategoryPickList1.Tables(0).NewRow
            dr("SubCategory") = "None"
            dr("SubCategoryID") = 0

            DsSubCategoryPickList1.Tables(0).Rows.Add(dr)

            daListingSubCategory.SelectCommand.CommandText = "Select * From ListingSubCategory " &
                                                        "Where CategoryID = " & CategoryID.ToString &
                                                        " Order By SubCategory ASC"
            daListingSubCategory.Fill(DsSubCategoryPickList1)

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Sub
#End Region


#Region "Form Navigation Buttons"

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click

        ' The CurrencyManager clamps Position, so Next on the last row stays there and Previous on
        ' row 0 stays at row 0.
        Me.BindingContext(DsListing1, "Listing").Position += 1

    End Sub

    Private Sub cmdPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click

        Me.BindingContext(DsListing1, "Listing").Position -= 1

    End Sub

    Private Sub cmdFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFirst.Click

        Me.BindingContext(DsListing1, "Listing").Position = 0

    End Sub

    Private Sub cmdLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLast.Click

        ' The guard is needed because with zero rows Count - 1 would be -1.
        If DsListing1.Tables("Listing").Rows.Count > 0 Then Me.BindingContext(DsListing1, "Listing").Position = DsListing1.Tables("Listing").Rows.Count - 1

    End Sub

#End Region

    Private Sub cmdColorHighlightBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorHighlightBox.Click

        ColorDialog1.ShowDialog()
        ' Converts the chosen color to an HTML color string, such as #1A2B3C for a color that has
        ' no name.
        txtHighlightBoxColor.Text = ColorTranslator.ToHtml(ColorDialog1.Color)

    End Sub


    Private Sub cmdColorFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorFont.Click

        ColorDialog1.ShowDialog()
        txtListingFontColor.Text = ColorTranslator.ToHtml(ColorDialog1.Color)

    End Sub

    Private Sub cmdColorBorder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColorBorder.Click

        ColorDialog1.ShowDialog()
        txtListingBorderColor.Text = ColorTranslator.ToHtml(ColorDialog1.Color)

    End Sub

    ''' <summary>
    ''' Builds a CSS-like style string from the font dialog; for Arial 12 bold the result is
    ''' "FONT-FAMILY: Arial;FONT-WEIGHT: bold;FONT-STYLE: none;FONT-SIZE:12pt", and
    ''' txtListingFontSize gets "12".
    ''' </summary>
    Private Sub cmdFontStyle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFontStyle.Click

        Dim sStyle As String
        Dim sDecoration As String
        Dim sSize As String
        FontDialog1.ShowColor = False
        FontDialog1.ShowApply = False
        FontDialog1.ShowEffects = False
        FontDialog1.ShowDialog()

        If FontDialog1.Font.Bold = True Then
            sStyle = "FONT-WEIGHT: bold"
        Else
            sStyle = "FONT-WEIGHT: normal"
        End If


        ' Style is tested for equality with Italic, so the italic text is written only when Italic
        ' is the font's only style.
        If FontDialog1.Font.Style = System.Drawing.FontStyle.Italic Then
            sDecoration = "FONT-STYLE: italic"
        Else
            sDecoration = "FONT-STYLE: none"
        End If

        sSize = "FONT-SIZE:" & FontDialog1.Font.Size.ToString() & "pt"
        txtListingFontSize.Text = FontDialog1.Font.Size.ToString()

        txtListingFontStyle.Text = "FONT-FAMILY: " & FontDialog1.Font.Name.ToString() & ";" _
                                   & sStyle & ";" & sDecoration & ";" & sSize

    End Sub

    ''' <summary>
    ''' Only a "Yes" answer saves. UpdateListingTable rethrows its errors, so any failure in the
    ''' save ends in this handler's Catch, where it is logged through IG_Error and shown.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        Try
            If MessageBox.Show("Are you sure you want to save the data?", "Message",
              MessageBoxButtons.YesNo, MessageBoxIcon.Warning).ToString = "Yes" Then

                UpdateListingTable()

                Dim objFrm As Form

                ' After a successful save, each open frmProfilesMain reloads its child records so
                ' it shows the new listing data.
                For Each objFrm In WC_WindowsFormApplication.ApplicationInstance.OpenForms
                    If objFrm.Name = "frmProfilesMain" Then
                        DirectCast(objFrm, frmProfilesMain).GetProfileChildRecords(True, Nothing)
                    End If
                Next

            Else
                Exit Sub
            End If

        Catch ex As Exception

            Dim ewl As New IG_Error
            ewl.ErrorDate = Date.Now.ToString
            ewl.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ewl.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ewl.StackTrace = ex.StackTrace
            ewl.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ewl.InnerException = ex.InnerException.ToString
            End If
            ewl.FormName = Me.Name
            ewl.RecordError()
            MessageBox.Show(ex.Message.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try


    End Sub

    ''' <summary>
    ''' Commits the current edit, uses each changed row's original and current values to decide
    ''' which caches to clear, writes through daListings, then sets the primary listing, warms page
    ''' caches, runs the SEO background worker when enabled and refreshes the grid. The load flag
    ''' stays False for the whole save.
    ''' </summary>
    Friend Sub UpdateListingTable()

        'Looks like we had a bug where the intial load flag is not set to false during these functions (and thus it was reacting to the change of selection of categories during the save process.
        'I simplified the save process and will play with it here for a little while. If we see new records are not being created, then look at the category change event below.
        mbol_IntialLoadFinished = False

        Dim iTotalRows As Integer = 0
        Dim intNewPrimaryListing As Integer = 0

        ' Holds profile IDs of the rows that got a page-cache URL; it is passed to
        ' ClearDirectoryPagesCacheForProfileListFireAndForget after the update.
        Dim profileList As New List(Of Integer) 'Used for updating the directory cache 

        Dim dcm As BelreNo.WC_DirectoryManager = New BelreNo.WC_DirectoryManager

        Try

            ' Collects the ListingID of each changed row; this list is the argument passed to the
            ' background worker.
            Dim profileIdList As New List(Of Integer)

            Dim listingPageCacheKeyUrlList As New List(Of String)

            'End the listing record edit
            Me.BindingContext(DsListing1, "Listing").EndCurrentEdit()

            If DsListing1.HasChanges Then
                iTotalRows = DsListing1.Tables("Listing").GetChanges.Rows.Count

                Dim ilwm As New IG_VirtualURLs

                ' GetChanges returns a copy holding only changed rows; values are read from that
                ' copy, and writes meant for the real table go through Rows.Find.
                For Each dr As DataRow In DsListing1.Tables("Listing").GetChanges.Rows
                    Dim listingid As Integer = dr("ListingID")

                    Dim newCategoryID As Integer = 0
                    Dim newSubCategoryID As Integer = 0
                    Dim originalCategoryID As Integer = 0
                    Dim originalSubCategoryID As Integer = 0
                    Dim newProfileId As Integer = dr("profileid")
                    Dim keyname As String = ""
                    Dim newLatitude As String = ""
                    Dim newLongitude As String = ""
                    Dim originalLatitude As String = ""
                    Dim originalLongitude As String = ""

                    profileIdList.Add(listingid)

                    'new record inserted
                    If dr("CategoryID") IsNot Nothing Then
                        newCategoryID = dr("CategoryID")
                    End If

                    If dr("SubCategoryID") IsNot Nothing Then
                        newSubCategoryID = dr("SubCategoryID")
                    End If

                    If dr("CategoryID", DataRowVersion.Original) IsNot Nothing Then
                        originalCategoryID = dr("CategoryID", DataRowVersion.Original)
                    End If

                    If dr("SubCategoryID", DataRowVersion.Original) IsNot Nothing AndAlso Not IsDBNull(dr("SubCategoryID", DataRowVersion.Original)) Then
                        originalSubCategoryID = dr("SubCategoryID", DataRowVersion.Original)
                    End If

                    If dr("Latitude") IsNot Nothing Then
                        newLatitude = dr("Latitude")
                    End If

                    If dr("Longitude") IsNot Nothing Then
                        newLongitude = dr("Longitude")
                    End If

                    If dr("Longitude", DataRowVersion.Original) IsNot Nothing AndAlso Not IsDBNull(dr("Longitude", DataRowVersion.Original)) Then
                        originalLongitude = dr("Longitude", DataRowVersion.Original)
                    End If

                    If dr("Latitude", DataRowVersion.Original) IsNot Nothing AndAlso Not IsDBNull(dr("Latitude", DataRowVersion.Original)) Then
                        originalLatitude = dr("Latitude", DataRowVersion.Original)
                    End If

                    'Clear the cache for the original category
                    If originalCategoryID <> newCategoryID Then
                        dcm.ClearDirectoryPagesCacheFireAndForget(0, originalCategoryID, 0)
                    End If


                    'Clear the cache for the subcategory
                    If originalSubCategoryID <> newSubCategoryID Then
                        dcm.ClearDirectoryPagesCacheFireAndForget(0, originalCategoryID, originalSubCategoryID)
                    End If

                    'Clear the cache for the Location Cache: This would be directory searching by location (45mi of Charlotte, NC for example))
                    If originalLatitude <> newLatitude OrElse originalLongitude <> newLongitude Then
                        'Clear the cache for the directory search results
                        dcm.ClearDirecotryLocationResultsCache()
                    End If

                    'Building the listing page cache key list.
                    If listingid > 0 AndAlso newCategoryID > 0 Then

                        Dim categoryObj As dsCategoryPickList.ListingCategoryRow = DsCategoryPickList1.ListingCategory.FindByCategoryID(newCategoryID)

                        Dim categoryName As String = ""
                        If categoryObj IsNot Nothing Then categoryName = IG_VirtualURLs.GetURLSafeStringWithSpaceCharacterReplacement(categoryObj.Category)

                        keyname = IG_VirtualURLs.GetURLSafeStringWithSpaceCharacterReplacement(keyname)

                        Dim listingPageCacheUrl As String = WC_ApplicationManager.ApplicationInstance.WebRoot & "/" & categoryName & "/" & keyname & "-" & dr("ListingID") & "&OverrideCache=True"

                        listingPageCacheKeyUrlList.Add(listingPageCacheUrl)

                        profileList.Add(newProfileId)

                    End If

                    ' When the active flag changes, the three system URL cache entries for the
                    ' listing name, the category name and the category plus sub-category name are
                    ' removed for this listing and profile. The display name is then taken from
                    ' txtDisplayName if OverrideProfileSettings is set, otherwise from the
                    ' profile's ReportName.
                    If dr("active", DataRowVersion.Original) <> dr("active", DataRowVersion.Current) Then
                        BelreNo.WC_SystemURLCacheManager.RemoveSystemUrlCache(WelviNo.WC_SystemURLCacheItem.SystemURLTypeEnum.ListingName, dr("ListingID"), dr("profileid"))
                        BelreNo.WC_SystemURLCacheManager.RemoveSystemUrlCache(WelviNo.WC_SystemURLCacheItem.SystemURLTypeEnum.ListingCategoryName, dr("ListingID"), dr("profileid"))
                        BelreNo.WC_SystemURLCacheManager.RemoveSystemUrlCache(WelviNo.WC_SystemURLCacheItem.SystemURLTypeEnum.ListingCategorySubcategoryName, dr("ListingID"), dr("profileid"))
                        If dr("OverrideProfileSettings") = True Then
                            keyname = txtDisplayName.Text
                        Else
                            Dim profileManager As BelreNo.WC_ProfileManager = New BelreNo.WC_ProfileManager
                            Dim prof As WelviNo.WC_Profile = profileManager.GetProfileFromProfileID(newProfileId)
                            If prof IsNot Nothing Then
                                keyname = prof.ReportName
                            End If
                        End If

                    End If

                    'Loop through changed records and see if any record is checked to be primary listing. We will make the rest of records not primary listing.
                    If CBool(dr("PrimaryListing")) = True Then
                        intNewPrimaryListing = listingid
                        DsListing1.Tables("Listing").Rows.Find(CInt(dr("ListingID")))("DateChanged") = Date.Now
                        DsListing1.Tables("Listing").Rows.Find(CInt(dr("ListingID")))("ChangedBy") = WC_ApplicationManager.ApplicationInstance.WC_Username
                    End If
                Next
            End If


            'Updates the database.
            daListings.Update(DsListing1, "Listing")

            'Make other records set to primary listing -> No
            If intNewPrimaryListing > 0 Then
                Dim objListing As New IG_Listing
                objListing.UpdatePrimaryListings(CInt(txtProfileID.Text), intNewPrimaryListing)


                'Update listing page caches
                For Each itm As String In listingPageCacheKeyUrlList
                    Dim request As System.Net.WebRequest
                    request = System.Net.WebRequest.Create(itm)
                    ' The response task is never awaited, so the save does not wait for the pages
                    ' to reload.
                    request.GetResponseAsync()
                Next
            End If

            If WC_ApplicationManager.ApplicationInstance.SEODirectory = True Then

                ' RunWorkerAsync throws if the worker is still busy from an earlier save; that
                ' exception is rethrown below and reported by cmdSave_Click.
                mobj_BackgroundWorker.RunWorkerAsync(profileIdList)  ' We are passing in listingid list, but using the profileid variable name because that is the function parameter in the listingIDList async function.
            End If

            dcm.ClearDirectoryPagesCacheForProfileListFireAndForget(profileList)

            MessageBox.Show("Listing Record(s) Saved", "Message",
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Reloads the grid with the same query, which restores the row position.
            GetListings(txtSQLText.Text)

        Catch ex As Exception
            Throw ex
        Finally
            ' Restores the flag even when the save fails and the exception is rethrown.
            mbol_IntialLoadFinished = True
        End Try

    End Sub

    ''' <summary>
    ''' A bad or empty profile ID parses to 0. If the profile has no relations, or none of the
    ''' related profiles load, the method returns without changing the drop-down.
    ''' </summary>
    Private Sub populateRelatedProfileList(Optional ByVal presetWithMainContact As Boolean = True)

        Dim profileId As Integer = 0
        Integer.TryParse(txtProfileID.Text, profileId)

        Dim profileManager As New BelreNo.WC_ProfileManager
        profileManager.ProfileListMappingFieldListScope = BelreNo.WC_ProfileManager.ProfileListObjectMappingFieldListScope.Minimal

        Dim relationManager As New BelreNo.WC_ProfileRelationManager

        Dim profileRelationList As List(Of WelviNo.WC_ProfileRelation) = relationManager.GetProfileRelationsListByProfileID(New List(Of Integer) From {profileId})

        If profileRelationList Is Nothing OrElse Not profileRelationList.Any Then
            Return
        End If

        Dim profileList = profileManager.GetProfiles(profileRelationList.Select(Function(x) x.RelProfileID).ToList())
        If profileList Is Nothing OrElse Not profileList.Any Then
            Return
        End If

        ' A "-- Blank --" entry with ID 0 goes first, so the user can choose no related profile.
        profileList.Insert(0, New WelviNo.WC_Profile() With {.ProfileId = 0, .ReportName = "-- Blank --"})

        ddRelatedProfileOverride.DataSource = profileList
        ddRelatedProfileOverride.DisplayMember = "ReportName"
        ddRelatedProfileOverride.ValueMember = "ProfileId"

        ' The main-contact relation is preselected only if its profile is in the loaded list;
        ' GetSetUp passes False, so nothing is preselected here on load.
        If presetWithMainContact Then
            Dim mainRel = profileRelationList.FirstOrDefault(Function(x) x.MainContact)
            If mainRel IsNot Nothing AndAlso profileList.Any(Function(x) x.ProfileId = mainRel.RelProfileID) Then
                ddRelatedProfileOverride.SelectedValue = mainRel.RelProfileID
            End If
        End If

    End Sub

#Region "Background Workers"
    ''' <summary>
    ''' Runs on the worker thread with the listing IDs passed from UpdateListingTable through
    ''' e.Argument.
    ''' </summary>
    Private Sub mobj_BackgroundWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles mobj_BackgroundWorker.DoWork
        Dim listingIdList As List(Of Integer) = e.Argument

        Dim l As New BelreNo.WC_ListingManager
        l.UpdateListingPageCacheFromListingIDsAsync(listingIdList)

    End Sub
    Private Sub mobj_BackgroundWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles mobj_BackgroundWorker.RunWorkerCompleted
        ' Errors thrown in DoWork arrive here through e.Error and are shown to the user; a run
        ' that succeeds shows nothing.
        If e.Error IsNot Nothing Then
            MessageBox.Show("Error updating page cache.  " & e.Error.Message)
        Else


        End If
    End Sub

#End Region

    ''' <summary>
    ''' Opens the insert form as a maximized child of the same MDI parent and passes it the current
    ''' profile ID; the wait cursor is reset once ShowInSelvaTix returns.
    ''' </summary>
    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click

        Me.Cursor = Cursors.WaitCursor

        Dim frmListingsInsert As New Belbenix.frmListingInsert()
        frmListingsInsert.MdiParent = Me.MdiParent
        frmListingsInsert.txtProfileID.Text = txtProfileID.Text
        frmListingsInsert.WindowState = FormWindowState.Maximized
        frmListingsInsert.ShowInSelvaTix()

        Me.Cursor = Cursors.Default

    End Sub

    'This function is deleting the listing record, but it is NOT removing the corresponding virtual url record 
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        ' Nothing is deleted unless the user answers Yes.
        Try

            Dim iResult As New DialogResult
            iResult = MessageBox.Show("Are you sure you want to delete this listing?", "Message",
            MessageBoxButtons.YesNo, MessageBoxIcon.Information)

            If iResult = DialogResult.Yes Then

                Dim objListing As New IG_Listing
                ' CInt throws if lblListingID does not hold a number.
                Dim ListingID As Integer = CInt(lblListingID.Text)

                'Grab the listing so we can update the directory cache
                Dim listingManager As New BelreNo.WC_ListingManager
                ' The listing is read before the delete so its ProfileID is still available for
                ' clearing the cache afterwards.
                Dim listing = listingManager.GetListing(ListingID)

                ' The message shown is the string that DeleteListing returns.
                MessageBox.Show(objListing.DeleteListing(ListingID), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Dim dcm As New BelreNo.WC_DirectoryManager
                'We are doing profile instead of listings because on a profile save, we clear all listing caches for the profile.
                dcm.ClearDirectoryPagesCacheForProfileListFireAndForget(BelreNo.WC_ListHelper.ConvertIntegerToListOfInteger(listing.ProfileID))

                ' The grid is reloaded so the deleted row disappears; the saved position is
                ' clamped if it now lies past the end.
                GetListings(txtSQLText.Text)

            End If

        Catch ex As Exception
            Throw ex
        End Try


    End Sub

End Class
