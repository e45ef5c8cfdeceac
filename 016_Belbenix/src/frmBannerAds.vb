' Lets the user view, add, edit and delete banner ad rows in an Xceed grid bound to DsBanners1,
' which daBanners loads within a display-date window and an optional profile filter. On load, the
' form applies its defaults and sets the window to 90 days either side of today. It then fills the
' grid and installs a short-date editor and an image combo editor. Context menu items add, save or
' delete rows, or look up a profile, and each of these paths ends in UpdateDBWithDatasetChanges,
' which commits grid edits and pushes DsBanners1 through daBanners.Update. The profile lookup
' opens another form that is told to populate txtProfileIDLookUp, and that box's TextChanged
' handler copies the ID into the selected rows and saves.
Imports System.Data.SqlClient
Imports BelreNo
Imports BelreNo.General

Public Class frmBannerAds

    Inherits WC_WindowsForm
    ''' <summary>
    ''' Holds the URL part of the last combo choice so the second loop in editor3_SelectedChanged
    ''' can write it into each selected row's ImageURl cell.
    ''' </summary>
    Dim mstr_ImageURLValue As String = ""

    Private Sub frmBannerAds_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetSetUp()
    End Sub


    Private Sub frmBannerAds_Close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' The form disposes itself once closed.
        Me.Dispose()
    End Sub

    Private Sub GetSetUp()
        Try
            'Associate our member variable that contains the DataGrid's 
            'context menu with the DataGrid's ContextMenu property.
            dgBannerAds.ContextMenu = ContextMenu1
            Dim mFormsSetup As New FormSetUp
            mFormsSetup.ApplyDefaults(Me)
            ' With these defaults, the first load shows rows whose DisplayStartDate falls from 90
            ' days before today through 90 days after.
            dteStartDate.Value = Today.AddDays(-90)
            dteEndDate.Value = Today.AddDays(90)
            GetBannerAds()
            'To Program-view and control how the cell values will appear inside the DataGrid.
            Dim nDateEditor As New Xceed.Grid.Editors.GridDateTimePicker()
            nDateEditor.Format = DateTimePickerFormat.Short
            dgBannerAds.Columns("DisplayStartDate").CellEditor = nDateEditor
            dgBannerAds.Columns("DisplayEndDate").CellEditor = nDateEditor
            'Populate the combo box with our stored procedure

            Dim mGetWebContent As New IG_WebContent()
            Dim mDataTable As DataTable = mGetWebContent.GetWebContentImages()
            Dim mComboBox As New Xceed.Grid.Editors.GridComboBox()
            Dim mDataRow As DataRow
            For Each mDataRow In mDataTable.Rows
                ' Each item's text is "Title~~URL", with one URL lookup per content row;
                ' editor3_SelectedChanged splits on the "~~" marker to recover the URL.
                mComboBox.Items.Add(mDataRow.Item("Title").ToString() & "~~" & mGetWebContent.GetWebContentImageURL(CInt(mDataRow.Item("ContentID"))))
            Next
            mComboBox.DropDownStyle = ComboBoxStyle.DropDown
            AddHandler mComboBox.SelectedIndexChanged, AddressOf editor3_SelectedChanged
            ' Any failure during setup is recorded with user, database and form name, then shown
            ' to the user instead of being rethrown.
            dgBannerAds.Columns("ImageURl").CellEditor = mComboBox
        Catch ex As Exception
            Dim ierror As New IG_Error
            ierror.ErrorDate = Date.Now.ToString
            ierror.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ierror.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ierror.StackTrace = ex.StackTrace
            ierror.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                ierror.InnerException = ex.InnerException.ToString()
            End If
            ierror.FormName = Me.Name
            ierror.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    Private Sub editor3_SelectedChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' =================== beginedit   ========================
            Dim mDataRow As Xceed.Grid.DataRow
            Dim str1 As String

            For Each mDataRow In dgBannerAds.DataRows
                If mDataRow.IsSelected Then
                    str1 = CType(sender, Xceed.Grid.Editors.GridComboBox).SelectedItem.ToString
                    ' IndexOf is zero-based and Mid is one-based, so adding 3 starts just past
                    ' both tildes. For "Logo~~/img/a.gif", IndexOf gives 4, s becomes 7, and Mid
                    ' returns "/img/a.gif".
                    Dim s As Integer = str1.IndexOf("~~") + 3
                    Dim str2 As String = Mid(str1, s).Trim
                    mDataRow.BeginEdit()
                    mstr_ImageURLValue = str2
                    mDataRow.EndEdit()
                End If
            Next
            ' =================== end edit datarows collection  ====================
            For Each mDataRow In dgBannerAds.DataRows
                If mDataRow.IsSelected Then
                    mDataRow.Cells("ImageURl").Value = mstr_ImageURLValue
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Try
            ' The new ad takes the profile in txtProfileID; a non-numeric value makes CInt throw.
            NewBannerAd(CInt(txtProfileID.Text))
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub

    Public Sub NewBannerAd(ByVal ProfileID As Integer)
        Try
            'UnSelect All Rows
            Dim mDataRow As Xceed.Grid.DataRow
            ' Clearing the selection leaves the new row as the only selected one, which
            ' LookUpProfileID and later saves rely on.
            For Each mDataRow In dgBannerAds.DataRows
                mDataRow.IsSelected = False
            Next
            'Create a new row in the dataset
            Dim nNewRow As Xceed.Grid.DataRow = dgBannerAds.DataRows.AddNew
            nNewRow.Cells("ProfileID").Value = ProfileID
            nNewRow.Cells("Keyword").Value = ""
            nNewRow.Cells("NavigateURL").Value = ""
            nNewRow.Cells("ImageURl").Value = ""
            nNewRow.Cells("AlternateText").Value = ""
            nNewRow.Cells("DisplayStartDate").Value = Date.Today
            ' New ads display from today for 30 days by default.
            nNewRow.Cells("DisplayEndDate").Value = Date.Today.AddDays(30)
            nNewRow.Cells("DateCreated").Value = Date.Now
            nNewRow.Cells("DateChanged").Value = Date.Now
            nNewRow.Cells("ChangedBY").Value = WC_ApplicationManager.ApplicationInstance.WC_Username
            nNewRow.Cells("Target").Value = ""
            nNewRow.Cells("BannerName").Value = ""

            ' A ProfileID of 0 means no profile yet, so no name is fetched and the lookup browser
            ' is opened after saving.
            If ProfileID <> 0 Then
                Dim iProfile As New IG_Profile()
                nNewRow.Cells("ASF").Value = iProfile.GetProfileName(ProfileID)
            End If
            ' Ending the edit commits the row into DsBanners1, so HasChanges sees it when
            ' UpdateDBWithDatasetChanges runs next.
            nNewRow.EndEdit()
            'Update the database with the new row
            UpdateDBWithDatasetChanges()
            'Select the newly added row.
            nNewRow.IsSelected() = True
            If ProfileID = 0 Then
                LookUpProfileID()
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    Private Sub GetBannerAds()
        Try
            DsBanners1.Clear()
            Dim strSQL As String = ""
            ' A txtProfileID of "0" loads every profile's banners; any other value filters to that
            ' profile and adds the @ProfileID parameter below.
            If txtProfileID.Text <> "0" Then
                strSQL = "Select Banners.*, Profile.ASF From Banners Left Outer Join " & _
                    "Profile On Banners.ProfileID = Profile.ProfileID " & _
                    "Where Banners.ProfileID = @ProfileID AND " & _
                    "DisplayStartDate >= @StartDate AND " & _
                     "DisplayStartDate < @EndDate " & _
                    "Order By ASF ASC"
            Else
                strSQL = "Select Banners.*, Profile.ASF From Banners Left Outer Join " & _
                    "Profile On Banners.ProfileID = Profile.ProfileID " & _
                    "Where DisplayStartDate >= @StartDate AND " & _
                     "DisplayStartDate < @EndDate " & _
                    "Order By ASF ASC"
            End If
            daBanners.SelectCommand.CommandText = strSQL
            ' The same command is reused on every refresh, and @ProfileID is only added sometimes,
            ' so old parameters are cleared first.
            daBanners.SelectCommand.Parameters.Clear()
            If txtProfileID.Text <> "0" Then
                daBanners.SelectCommand.Parameters.AddWithValue("@ProfileID", CInt(txtProfileID.Text))
            End If
            daBanners.SelectCommand.Parameters.AddWithValue("@StartDate", dteStartDate.Value.Date)
            ' One day is added to the end date and compared with <, which makes the end day
            ' inclusive: an end date of the 10th becomes midnight on the 11th, so rows starting at
            ' any time on the 10th still match.
            daBanners.SelectCommand.Parameters.AddWithValue("@EndDate", dteEndDate.Value.AddDays(1).Date)
            daBanners.Fill(DsBanners1)
            ' The profile label comes from the first row's ASF; when no rows are returned, the
            ' label keeps its previous text.
            If txtProfileID.Text <> "0" And DsBanners1.Tables(0).Rows.Count > 0 Then
                lblProfileName.Text = DsBanners1.Tables(0).Rows(0)("ASF").ToString
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub

    Private Sub cmdRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefresh.Click
        GetBannerAds()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles MenuItem5.Click
        ' -------------------------_look up --_browser------------
        LookUpProfileID()
    End Sub


    ''' <summary>
    ''' One browser form is opened for each selected row, and all of them target the same lookup
    ''' text box.
    ''' </summary>
    Private Sub LookUpProfileID()
        Me.Cursor = Cursors.WaitCursor
        For i As Integer = 0 To dgBannerAds.DataRows.Count - 1
            If dgBannerAds.DataRows(i).IsSelected Then
                Dim mfrmBrowse As New frmProfilesBrowser
                mfrmBrowse.MdiParent = Me.MdiParent
                mfrmBrowse.WindowState = FormWindowState.Maximized
                mfrmBrowse.CallingFormsName = "frmBannerAds"
                ' The browser is told by name which control to fill; it writes the chosen profile
                ' ID there, which fires txtProfileIDLookUp_TextChanged.
                mfrmBrowse.CallingFormsControlToPopulate = "txtProfileIDLookUp"
                mfrmBrowse.MultipleProfilesToReturn = False
                mfrmBrowse.ShowInSelvaTix()
            End If
        Next
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub txtProfileIDLookUp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles txtProfileIDLookUp.TextChanged
        Try
            ' Empty and "0" values are ignored, so clearing the box does not overwrite rows.
            If txtProfileIDLookUp.Text <> "" And txtProfileIDLookUp.Text <> "0" Then
                ' =================== beginedit   ========================
                Dim mDataRow As Xceed.Grid.DataRow

                For Each mDataRow In dgBannerAds.DataRows
                    If mDataRow.IsSelected Then
                        mDataRow.BeginEdit()
                        ' CInt throws here if the browser writes non-numeric text.
                        mDataRow.Cells("ProfileID").Value = CInt(txtProfileIDLookUp.Text)
                        Dim iProfile As New IG_Profile()
                        mDataRow.Cells("ASF").Value = iProfile.GetProfileName(CInt(txtProfileIDLookUp.Text))
                        mDataRow.EndEdit()
                        ' The save runs inside the loop, once for each selected row that is
                        ' changed.
                        UpdateDBWithDatasetChanges()
                    End If
                Next
                ' =================== end edit datarows collection  ====================
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' Explicit saves from the menu ask for confirmation; the other save paths do not.
        Dim mDialogResult As DialogResult = MessageBox.Show("Are you sure you want to save your changes?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If mDialogResult = DialogResult.Yes Then
            UpdateDBWithDatasetChanges()
        End If
    End Sub

    Private Sub UpdateDBWithDatasetChanges()
        Me.Cursor = Cursors.WaitCursor
        Try
            Try
                ' =================== beginedit   ========================
                Dim mDataRow As Xceed.Grid.DataRow

                ' Ending edits on every row pushes pending cell values into DsBanners1 before
                ' HasChanges is checked; without this step, an edit still open in the grid would
                ' be missed.
                For Each mDataRow In dgBannerAds.DataRows
                    mDataRow.EndEdit()
                Next
                ' =================== end edit datarows collection  ====================
                If DsBanners1.HasChanges Then
                    daBanners.Update(DsBanners1)
                    ' The confirmation message appears only when something was actually written.
                    MessageBox.Show("Changes Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                'Clear A Directory From the Cache
                Try
                    ' Errors from clearing the directory page cache are swallowed, so they cannot
                    ' turn an already completed save into an error.
                    Dim wcdm As BelreNo.WC_DirectoryManager = New BelreNo.WC_DirectoryManager()
                    wcdm.ClearAllDirectoryPagesCacheFireAndForget()
                Catch ex As Exception

                End Try
            Catch ex As Exception
                Throw ex
            End Try
        Finally
            ' The connection is closed even when the update throws.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Try
            ' The loop walks backwards so that removing a row does not shift the indexes still to
            ' be visited.
            For i As Integer = dgBannerAds.DataRows.Count - 1 To 0 Step -1
                If dgBannerAds.DataRows(i).IsSelected Then
                    dgBannerAds.DataRows.Item(i).Remove()
                End If
            Next
            ' Deletions are written to the database at once, without a confirmation prompt.
            UpdateDBWithDatasetChanges()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub dgBannerAds_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgBannerAds.Leave
        ' =================== beginedit   ========================
        Dim mDataRow As Xceed.Grid.DataRow

        ' Leaving the grid commits any open row edits into the dataset, so a later save or refresh
        ' sees them.
        For Each mDataRow In dgBannerAds.DataRows
            mDataRow.EndEdit()
        Next
        ' =================== end edit datarows collection  ====================
    End Sub

End Class
