' Builds the screen for moving profile data between the local database and CQ Roll Call. The load
' handler styles the form, seeds a view model with a default date window and binds the download
' controls to it, so later code reads the choices from the view model rather than the controls.
' GetCapWiz_Data fills four grids from the CapWiz tables, each joined to Profile for a readable
' name. Choosing profiles fills dsCapWiz.Tables(0) and enables the sync buttons only when rows
' came back. Sync then runs in BackgroundWorker3 under a registered background process id held in
' mint_SyncBackgroundProcessId.
Imports BelreNo
Imports Newtonsoft.Json

Partial Public Class frmCQRollCallData
    Inherits Belbenix.WC_WindowsForm

#Region " Controls and member variables"

    ''' <summary>
    ''' Grid cells declared WithEvents so handlers can attach to them by Handles; the Row1 names
    ''' mirror the column aliases of the profile query in cmdSelectProfiles_Click (FIRST, LAST,
    ''' PREFIX, EMAIL and so on).
    ''' </summary>
    Private WithEvents celldataRowTemplate5message_id As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow5ID As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow5ProfileID As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow5date_sent As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow5subject As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow5delivery_status As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow5message_id As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1FIRST1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1FIRST1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1LAST1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1LAST1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1PREFIX1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1PREFIX1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1EMAIL1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1EMAIL1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ADDRESS1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ADDRESS1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1CITY1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1CITY1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1STATE1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1STATE1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1AZIP1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1AZIP1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1BZIP1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1BZIP1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1PHONE1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1PHONE1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1FAX1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1FAX1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1EXTERNAL_ID1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1EXTERNAL_ID1 As Xceed.Grid.DataCell

#End Region

    Private Sub frmCapWizData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '--------------------------------------------------
        'Set the font and colours for the form controls
        '--------------------------------------------------
        Dim obj_FormSetUp As New FormSetUp
        obj_FormSetUp.ApplyDefaults(Me)

        ' The child index sets the label's z-order and docking order in the panel, so the label
        ' lands directly after the minimum-date picker.
        pnlUpdateCapWizDates.Controls.SetChildIndex(lblDownloadRangeTo, pnlUpdateCapWizDates.Controls.GetChildIndex(dteDownloadUpdatedMinDate) + 1)

        ' Sync and rep update stay disabled until cmdSelectProfiles_Click loads at least one
        ' profile row.
        ddMode.SelectedIndex = 0
        Me.cmdSync.Enabled = False
        cmdUpdateReps.Enabled = False
        txtEmail.Text = WC_ApplicationManager.ApplicationInstance.WC_Email.Trim

        Dim mobj_WC_CapWiz_ProfileManager As New WC_CapWiz_ProfileManager
        ' The stored last update date only decides the lower bound of the download window below.
        Dim mdate_LastCapWizUpdate As Date = mobj_WC_CapWiz_ProfileManager.GetCapWiz_LastUpdateDate()

        viewModel.GetAllCapWizUsers = True
        ' The default window is the last 30 days up to now; only a stored date of exactly 1
        ' January 1900 replaces the lower bound, and any other stored date leaves the 30-day
        ' default.
        viewModel.UpdatedMin = Date.Now - TimeSpan.FromDays(30)
        viewModel.UpdatedMax = Date.Now
        If mdate_LastCapWizUpdate.Year = 1900 AndAlso mdate_LastCapWizUpdate.Month = 1 AndAlso mdate_LastCapWizUpdate.Day = 1 Then
            viewModel.UpdatedMin = mdate_LastCapWizUpdate
        End If

        ' OnPropertyChanged writes each control change into the view model at once, so the view
        ' model always holds the current choices.
        rdoDownloadAll.DataBindings.Add("Checked", viewModel, "GetAllCapWizUsers", True, DataSourceUpdateMode.OnPropertyChanged)
        dteDownloadUpdatedMinDate.DataBindings.Add("Value", viewModel, "UpdatedMin", True, DataSourceUpdateMode.OnPropertyChanged)
        dteDownloadUpdatedMaxDate.DataBindings.Add("Value", viewModel, "UpdatedMax", True, DataSourceUpdateMode.OnPropertyChanged)
        ' Enabled bindings use Never, so they only read from the view model and the date pickers
        ' and label follow UseDateRange.
        dteDownloadUpdatedMinDate.DataBindings.Add("Enabled", viewModel, "UseDateRange", True, DataSourceUpdateMode.Never)
        dteDownloadUpdatedMaxDate.DataBindings.Add("Enabled", viewModel, "UseDateRange", True, DataSourceUpdateMode.Never)
        lblDownloadRangeTo.DataBindings.Add("Enabled", viewModel, "UseDateRange", True, DataSourceUpdateMode.Never)
        ' Binding MinDate to UpdatedMaxMinDate keeps the maximum-date picker from going below
        ' whatever floor the view model computes.
        dteDownloadUpdatedMaxDate.DataBindings.Add("MinDate", viewModel, "UpdatedMaxMinDate", False, DataSourceUpdateMode.Never)

        lblUpdateCapWizProfiles.DataBindings.Add("Text", viewModel, "SearchDescription", False, DataSourceUpdateMode.Never)

    End Sub

#Region "CapWiz Stuff"

#Region " IG Grid data setups"

#Region " CapWiz Profile Stuff"

    Private Sub GetCapWiz_Data()

        Try
            Dim mobj_IG_Data As New IG_Data("")

            Dim mstring_SQLProfiles As String
            Dim mstring_SQLOfficials As String
            Dim mstring_SQLActions As String
            Dim mstring_SQLMessages As String

            ' The left join keeps CapWiz rows with no matching profile, and ISNULL gives them a
            ' fixed label instead of a null name; in SQL Server those rows have a null ASF and so
            ' sort first.
            mstring_SQLProfiles = "Select ISNULL(ReportName, 'Profile Match Not Found') as ReportName, CapWiz_Profiles.* From CapWiz_Profiles " & _
                "Left Outer Join Profile On CapWiz_Profiles.ProfileID = Profile.ProfileID " & _
                "Order By Profile.ASF"
            ' Officials reach Profile through CapWiz_ProfileOfficials with an inner join, so an
            ' official with no link row is left out and one linked to two profiles shows twice.
            mstring_SQLOfficials = "Select ISNULL(ReportName, 'Profile Match Not Found') as ReportName, CapWiz_Officials.* From CapWiz_Officials " & _
                "Join CapWiz_ProfileOfficials on CapWiz_Officials.officialId = CapWiz_ProfileOfficials.officialId " & _
                "Left Outer Join  Profile on CapWiz_ProfileOfficials.ProfileID = Profile.ProfileId " & _
                "Order By Profile.ASF"
            mstring_SQLActions = "Select ISNULL(ReportName, 'Profile Match Not Found') as ReportName, CapWiz_ProfileActions.* From CapWiz_ProfileActions " & _
                "Left Outer Join  Profile On CapWiz_ProfileActions.ProfileID = Profile.ProfileID " & _
                "Order By Profile.ASF"
            mstring_SQLMessages = "Select ISNULL(ReportName, 'Profile Match Not Found') as ReportName, CapWiz_ProfileMessages.* From CapWiz_ProfileMessages " & _
                "Left Outer Join  Profile On CapWiz_ProfileMessages.ProfileID = Profile.ProfileID " & _
                "Order By Profile.ASF"

            Dim mdatatable_Profiles As New Data.DataTable
            Dim mdatatable_Officials As New Data.DataTable
            Dim mdatatable_Actions As New Data.DataTable
            Dim mdatatable_Messages As New Data.DataTable


            ' Each query fills its own table in turn; with no parameters passed, the SQL text is
            ' run as is.
            mobj_IG_Data.GetDataAdapter(mstring_SQLProfiles, Nothing, Nothing, CommandType.Text, Nothing).Fill(mdatatable_Profiles)
            mobj_IG_Data.GetDataAdapter(mstring_SQLOfficials, Nothing, Nothing, CommandType.Text, Nothing).Fill(mdatatable_Officials)
            mobj_IG_Data.GetDataAdapter(mstring_SQLActions, Nothing, Nothing, CommandType.Text, Nothing).Fill(mdatatable_Actions)
            mobj_IG_Data.GetDataAdapter(mstring_SQLMessages, Nothing, Nothing, CommandType.Text, Nothing).Fill(mdatatable_Messages)

            ' DataMember is cleared before DataSource is set so each grid binds straight to the
            ' table rather than to a member of a previous source.
            dgCapWizProfiles.DataMember = ""
            dgCapWizProfiles.DataSource = mdatatable_Profiles
            ' ReportName is moved to the first visible column and widened so the profile name
            ' leads each row.
            dgCapWizProfiles.Columns("ReportName").VisibleIndex = 0
            dgCapWizProfiles.Columns("ReportName").Width = 200

            dgCapWizOfficials.DataMember = ""
            dgCapWizOfficials.DataSource = mdatatable_Officials
            dgCapWizOfficials.Columns("ReportName").VisibleIndex = 0
            dgCapWizOfficials.Columns("ReportName").Width = 200

            dgCapWizActions.DataMember = ""
            dgCapWizActions.DataSource = mdatatable_Actions
            dgCapWizActions.Columns("ReportName").VisibleIndex = 0
            dgCapWizActions.Columns("ReportName").Width = 200

            dgCapWizMessages.DataMember = ""
            dgCapWizMessages.DataSource = mdatatable_Messages
            dgCapWizMessages.Columns("ReportName").VisibleIndex = 0
            dgCapWizMessages.Columns("ReportName").Width = 200

            ' The filled DataTables keep their rows after the data object is disposed, so the
            ' grids stay populated.
            mobj_IG_Data.Dispose()

            Dim mobj_GridUtilities As New IG_DataGridUtilities
            ' Hyperlinks are added after binding because the grids need their columns in place;
            ' dgProfiles is included although this method does not fill it.
            mobj_GridUtilities.AddEmailAndURLHyperlinks(dgCapWizActions, Me)
            mobj_GridUtilities.AddEmailAndURLHyperlinks(dgCapWizMessages, Me)
            mobj_GridUtilities.AddEmailAndURLHyperlinks(dgCapWizOfficials, Me)
            mobj_GridUtilities.AddEmailAndURLHyperlinks(dgCapWizProfiles, Me)
            mobj_GridUtilities.AddEmailAndURLHyperlinks(dgProfiles, Me)

        Catch ex As Exception
            ' Any failure goes to the caller, which must handle it.
            Throw ex
        End Try
    End Sub

#End Region

#End Region

    Private Sub cmdSelectProfiles_Click(sender As Object, e As EventArgs) Handles cmdSelectProfiles.Click
        Try
            Dim mfrmProfileBrowser As New frmProfilesBrowser
            ' Lookup mode makes the browser return selected IDs through ReturnProfileIDs instead
            ' of acting as a plain browser.
            mfrmProfileBrowser.IsLookUpForm = True
            Dim dr As DialogResult = mfrmProfileBrowser.ShowDialog
            If dr = Windows.Forms.DialogResult.OK Then
                ' The selected IDs are kept on the form for later steps, replacing any earlier
                ' selection.
                Me.mary_ProfileIDs = mfrmProfileBrowser.ReturnProfileIDs
                ' Clearing first makes the new selection replace the grid's rows rather than add
                ' to them.
                dsCapWiz.Tables(0).Clear()
                Dim mobj_IGData As New IG_Data("")

                Dim mstring_SQL As String
                ' Columns are aliased to the upload field names, and the IDs are joined into a
                ' comma-separated IN list.
                mstring_SQL = "Select ProfileID as EXTERNAL_ID, FirstName as FIRST, LastName as LAST, Prefix, Email, Address1 as ADDRESS, City, State, Zip as AZIP, ZipExt as BZIP, WorkPhone as PHONE, Fax " &
                    " From Profile Where ProfileID in (" & mobj_IGData.ConvertArraylistToCommaSeperatedString(mary_ProfileIDs) & ")"

                mobj_IGData.GetDataAdapter(mstring_SQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(dsCapWiz.Tables(0))
                ' The buttons follow the row count, so a selection that matches no profiles turns
                ' them back off.
                If dsCapWiz.Tables(0).Rows.Count > 0 Then
                    Me.cmdSync.Enabled = True
                    Me.cmdUpdateReps.Enabled = True
                Else
                    Me.cmdSync.Enabled = False
                    Me.cmdUpdateReps.Enabled = False
                End If
            End If
        Catch ex As Exception
            ' Errors are recorded with user, database and form before being shown, so the dialog
            ' never closes the form.
            Dim mobj_IG_Error As New IG_Error
            mobj_IG_Error.ErrorDate = Date.Now.ToString
            mobj_IG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            mobj_IG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            mobj_IG_Error.StackTrace = ex.StackTrace
            mobj_IG_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                mobj_IG_Error.InnerException = ex.InnerException.ToString
            End If
            mobj_IG_Error.FormName = Me.Name
            mobj_IG_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
    End Sub

    Private Sub cmdSync_Click(sender As Object, e As EventArgs) Handles cmdSync.Click
        Dim mobj_DialogResult As DialogResult = New System.Windows.Forms.DialogResult
        mobj_DialogResult = MessageBox.Show("Are you sure you want to upload these Profiles to CQ Roll Call?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' The dialog offers only Yes and No, so anything but No goes on to the upload.
        If mobj_DialogResult = Windows.Forms.DialogResult.No Then Return

        With Me
            .Cursor = Cursors.WaitCursor
            'start the background worker
            Try
                ' The process is registered before the worker starts so its id is stored on the
                ' form when the worker begins.
                Me.mint_SyncBackgroundProcessId = IG_BackgroundProcess.BackgroundProcessAdd("CQ Roll Call data syncing")
                ' The selected mode text is passed as the worker argument and arrives in the
                ' DoWork handler's e.Argument.
                BackgroundWorker3.RunWorkerAsync(ddMode.SelectedItem.ToString())
            Catch ex As Exception
                Dim mobj_IG_Error As New IG_Error
                mobj_IG_Error.ErrorDate = Date.Now.ToString
                mobj_IG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                mobj_IG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                mobj_IG_Error.StackTrace = ex.StackTrace
                mobj_IG_Error.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then
                    mobj_IG_Error.InnerException = ex.InnerException.ToString
                End If
                mobj_IG_Error.FormName = Me.Name
                mobj_IG_Error.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Finally
                ' RunWorkerAsync returns at once, so the wait cursor is reset as soon as the
                ' worker starts, not when syncing ends.
                .Cursor = Cursors.Default
            End Try
        End With
    End Sub


#End Region

End Class
