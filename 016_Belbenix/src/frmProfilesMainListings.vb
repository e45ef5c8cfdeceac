' Shows the listings that belong to one profile in a grid, and lets the user add, delete or open
' selected listings, export the grid, and switch a per-profile video flag. Loading runs GetSetup,
' which applies form defaults, fills the grid through GetData and then restricts the menus and
' text boxes by the user's role. GetData also refreshes the video check box, and a flag stops that
' refresh from writing back through the CheckedChanged handler. ProfileID should be set before the
' form loads, because the query and the profile calls read it and it starts at 0.
Imports BelreNo
Imports WelviNo

Public Class frmProfilesMainListings
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Backing field for ProfileID. GetData and the add handler read it directly, and the video
    ''' calls read it through the property.
    ''' </summary>
    Private mint_ProfileID As Int32 = 0
    Public Property ProfileID() As Int32
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal Value As Int32)
            mint_ProfileID = Value
        End Set
    End Property

#Region " frmProfileMainListings_Load "
    ''' <summary>
    ''' Load errors are recorded through IG_Error and shown to the user but not rethrown, so the
    ''' form still opens even if setup stopped partway.
    ''' </summary>
    Private Sub frmProfilesMainListings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            GetSetup()
        Catch ex As Exception
            Dim error1 As New IG_Error
            error1.ErrorDate = Date.Now.ToString
            error1.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            error1.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            error1.StackTrace = ex.StackTrace
            error1.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                error1.InnerException = ex.InnerException.ToString
            End If
            error1.FormName = Me.Name
            error1.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub
#End Region
#Region " GetSetup "

    Private Sub GetSetup()
        ' The grid's right-click menu is the listings menu, so the ReadOnly branch of
        ' SetListingsTabSecurity disables it too.
        dgListings.ContextMenu = Me.mnuListings
        Dim FormSetUp As New FormSetUp
        FormSetUp.ApplyDefaults(Me)
        GetData()
        SetListingsTabSecurity()
    End Sub

#End Region
#Region " GetData "

    Public Sub GetData()
        Try
            ' Clearing first means a reload after a delete replaces the rows instead of appending
            ' them to Tables(0) again.
            DsListingsAndCategories1.Clear()
            Dim CIC As New IG_Data("")
            ' The LEFT OUTER JOINs keep listings whose category or subcategory has no matching
            ' row, and those rows get null names. The profile ID is an Int32 turned to text, so
            ' only digits and a minus sign reach the SQL. Rows are sorted by category name.
            Dim strSQL As String = "SELECT Listing.ProfileID, Listing.CategoryID, Listing.SubCategoryID, Listing.Descr, " & _
                                   "ListingCategory.Category, ListingSubCategory.SubCategory, Listing.ListingID, Listing.PrimaryListing," & _
                                   " Listing.PrintListing, Listing.WebListing, Listing.Active " & _
                                   "FROM Listing LEFT OUTER JOIN " & _
                                   " ListingCategory ON Listing.CategoryID = ListingCategory.CategoryID LEFT OUTER JOIN " & _
                                   " ListingSubCategory ON Listing.SubCategoryID = ListingSubCategory.SubCategoryID WHERE ProfileID = " & _
                                   mint_ProfileID.ToString & " Order By Category ASC"
            Dim objDa As SqlClient.SqlDataAdapter = CIC.GetDataAdapter(strSQL)
            objDa.Fill(DsListingsAndCategories1.Tables(0))
            CIC.Dispose()
            ' The video check box is refreshed on every reload, including the reload after a
            ' delete.
            SetupCGIGoCast()
        Catch ex As Exception
            ' Errors go to the caller, so during load they reach the handler in
            ' frmProfilesMainListings_Load.
            Throw ex
        End Try
    End Sub
#End Region
#Region " SetListingsTabSecurity "

    Private Sub SetListingsTabSecurity()
        Dim iSecurity As New IG_UserSecurity
        ' The element name is passed with its leading spaces as written. NoAccessAtAll and
        ' ReadAndWrite change nothing here, and only ReadOnly locks the form.
        Select Case iSecurity.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    Listings Tab")
            Case eAccessRights.NoAccessAtAll 'SHOW NOTHING (TOTAL NO ACCESS TO ANYTHING ON THIS FORM)

            Case eAccessRights.ReadOnly 'MAKE EVERYTHING READ ONLY AND DON'T LET USER SWITCH TO EDITING MODE
                ' Disabling every listings menu item blocks add, delete and open-selected. The
                ' Excel button is left enabled.
                For Each item As MenuItem In mnuListings.MenuItems
                    item.Enabled = False
                Next
                MakeTextBoxesReadOnly()
            Case eAccessRights.ReadAndWrite 'LET USER DO ANYTHING ON THIS FORM.

        End Select
    End Sub

#End Region
#Region " SetupCGIGoCast "
    ''' <summary>
    ''' This is True only while SetupCGIGoCast sets Checked, so the CheckedChanged handler can tell
    ''' that change apart from a user click.
    ''' </summary>
    Private mbol_SettingUpCGIGoCast As Boolean = False
    Private Sub SetupCGIGoCast()
        mbol_SettingUpCGIGoCast = True
        chkCGIGoCast.SendToBack()
        ' When the feature is off, the box is hidden, no profile lookup is made, and Checked keeps
        ' its previous value.
        chkCGIGoCast.Visible = WC_ApplicationManager.ApplicationInstance.CGIGoCastEnabled
        If WC_ApplicationManager.ApplicationInstance.CGIGoCastEnabled Then
            Dim pm As New WC_ProfileManager
            chkCGIGoCast.Checked = pm.CGIGoCastVideoEnabled(Me.ProfileID)
        End If
        mbol_SettingUpCGIGoCast = False
    End Sub

#End Region
#Region " MakeTextBoxesReadOnly "

    ''' <summary>
    ''' Walks the form's direct children and one level of their children. For example, a TextBox in
    ''' a Panel inside a GroupBox is not reached and stays editable.
    ''' </summary>
    Private Sub MakeTextBoxesReadOnly()
        Dim int As Integer = 0
        Do Until int > Controls.Count - 1
            If TypeOf Controls.Item(int) Is TextBox Then
                Dim txt As TextBox = CType(Controls.Item(int), TextBox)
                txt.ReadOnly = True
            Else
                For Each ctrl As Control In Controls.Item(int).Controls
                    If TypeOf ctrl Is TextBox Then
                        Dim txt As TextBox = CType(ctrl, TextBox)
                        txt.ReadOnly = True
                    End If
                Next

            End If
            int = int + 1
        Loop

    End Sub

#End Region
#Region " ToggleForm_CGIGoCast_Click "
    Private Sub ChkCGIGoCast_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCGIGoCast.CheckedChanged
        ' Ignore changes made by SetupCGIGoCast so that loading the stored state doesn't save it
        ' again.
        If mbol_SettingUpCGIGoCast Then
            Exit Sub
        End If
        Dim pm As New WC_ProfileManager
        ' The new Checked state decides whether to enable or disable video for the current
        ' ProfileID. The two extra arguments are passed as Nothing.
        If chkCGIGoCast.Checked Then
            pm.EnableCGIGoCastVideo(Me.ProfileID, Nothing, Nothing)
        Else
            pm.DisableCGIGoCastVideo(Me.ProfileID, Nothing, Nothing)
        End If
    End Sub
#End Region
#Region " MenuItem45_Click "
    ''' <summary>
    ''' Opens the insert form maximized inside the main MDI window, with this profile's ID filled
    ''' in. This grid is not reloaded afterwards.
    ''' </summary>
    Private Sub MenuItem45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem45.Click
        Me.Cursor = Cursors.WaitCursor
        Dim frmListingInsert As New frmListingInsert
        frmListingInsert.WindowState = FormWindowState.Maximized
        frmListingInsert.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
        frmListingInsert.txtProfileID.Text = mint_ProfileID.ToString
        frmListingInsert.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub
#End Region
#Region " MenuItem46_Click "
    Private Sub MenuItem46_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem46.Click
        Try
            Dim answer As New DialogResult
            answer = MessageBox.Show("Are you sure you want to delete the selected Listings?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            If answer = Windows.Forms.DialogResult.Yes Then
                Dim Listing As New IG_Listing
                Dim DR As Xceed.Grid.DataRow
                ' Each selected row is handled on its own. The listing is read before
                ' DeleteListing, so its category and subcategory are still known for clearing the
                ' cache.
                For Each DR In dgListings.DataRows
                    If DR.IsSelected Then
                        Dim lm As New WC_ListingManager
                        Dim ListingID As Int32 = CType(DR.Cells.Item("ListingID").Value, Int32)
                        Dim WC_Listing As TeltaTia.WC_Listing = lm.GetListing(ListingID)
                        Listing.DeleteListing(ListingID)
                        Dim dm As New WC_DirectoryManager
                        ' The cache is cleared for the listing, then for its category, then for
                        ' the category and subcategory, each only when the ID is positive. For
                        ' example, CategoryID 7 with SubCategoryID 0 gives the listing call and
                        ' (0, 7, 0) only.
                        dm.ClearDirectoryPagesCacheFireAndForget(ListingID, 0, 0)
                        If WC_Listing.CategoryID > 0 Then
                            dm.ClearDirectoryPagesCacheFireAndForget(0, WC_Listing.CategoryID, 0)
                            If WC_Listing.SubCategoryID > 0 Then
                                dm.ClearDirectoryPagesCacheFireAndForget(0, WC_Listing.CategoryID, WC_Listing.SubCategoryID)
                            End If
                        End If
                    End If
                Next
                MessageBox.Show("Listings Deleted", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The confirmation and reload happen even when no row was selected.
                GetData()
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region
#Region " MenuItem48_Click "
    Private Sub MenuItem48_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem48.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim DR As Xceed.Grid.DataRow
            Dim str As String = ""

            ' Builds a comma-separated ID list for the IN clause. For example, selected IDs 12 and
            ' 40 give "12,40".
            For Each DR In dgListings.DataRows
                If DR.IsSelected Then
                    If str = "" Then
                        str = DR.Cells.Item("ListingID").Value.ToString()
                    Else
                        str = str & "," & DR.Cells.Item("ListingID").Value.ToString()
                    End If
                End If
            Next
            ' Nothing opens when no row is selected, which keeps an empty IN () out of the query.
            If str <> "" Then
                Dim f1 As New frmListingsMain
                f1.WindowState = FormWindowState.Maximized
                f1.txtSQLText.Text = "Select Listing.*, ListingCategory.Category as CategoryName From Listing " & _
                                    "Left Outer Join ListingCategory ON Listing.CategoryID = ListingCategory.CategoryID " & _
                                    "Where ListingID In (" & str & ")"
                ' The new form is parented to the MDI parent of the open frmProfilesMain, not to
                ' this form.
                f1.MdiParent = CType(WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmProfilesMain"), frmProfilesMain).MdiParent
                f1.ShowInSelvaTix()
            End If

        Catch ex As Exception
            Dim error1 As New IG_Error
            error1.ErrorDate = Date.Now.ToString
            error1.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            error1.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            error1.StackTrace = ex.StackTrace
            error1.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                error1.InnerException = ex.InnerException.ToString
            End If
            error1.FormName = Me.Name
            error1.RecordError()
            MessageBox.Show(ex.Message & ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
#End Region
#Region "cmdExcelListings_Click"
    Private Sub cmdExcelListings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelListings.Click
        Dim exp As New IG_ExcelExport
        ' Exports the grid as it currently stands.
        exp.CreateExcelFileFromXceedGrid(dgListings)
        exp = Nothing
    End Sub
#End Region

End Class
