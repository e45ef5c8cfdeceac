' Loads, shows and uploads CapWiz-related profile data through a form. On load it sets a download
' date range and binds the range controls to viewModel. GetCapWiz_Data fills four grids with
' CapWiz profiles, officials, actions and messages, each row labelled with the matching profile's
' report name. Picking profiles in the browser loads their contact fields into the first table of
' dsCapWiz, and the sync and update buttons are enabled only when that load returns rows. The sync
' button then hands the upload to a background worker, passing the chosen mode.
Imports BelreNo

Partial Public Class frmCapWizData
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Grid cells are declared WithEvents so handlers elsewhere in the class can attach through
    ''' Handles clauses. The Row1 names follow the column aliases produced by the profile query in
    ''' cmdSelectProfiles_Click, such as FIRST, LAST and EXTERNAL_ID.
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

Private Sub frmCapWizData_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Dim BorderSet = New FormSetUp
    BorderSet.ApplyDefaults(Me)

    ' Moves the label to the position directly after the minimum-date picker in the panel's
    ' Controls collection. That order sets z-order and, in layout panels, the order in which
    ' controls are placed.
    pnlUpdateCapWizDates.Controls.SetChildIndex(lblDownloadRangeTo, pnlUpdateCapWizDates.Controls.GetChildIndex(dteDownloadUpdatedMinDate) + 1)
    ' The first mode is preselected, so cmdSync_Click always has a SelectedItem to pass to the
    ' worker.
    ddMode.SelectedIndex = 0
    ' Sync and rep update stay disabled until cmdSelectProfiles_Click has loaded at least one
    ' profile row.
    cmdSync.Enabled = False
    cmdUpdateReps.Enabled = False


    txtEmail.Text = WC_ApplicationManager.ApplicationInstance.WC_Email.Trim

    'Get Capwiz Download Date
    Dim mobj_ProfileManager As New WC_CapWiz_ProfileManager
    ' Reads the stored date of the last CapWiz update. It is used below only to test for the 1
    ' January 1900 case.
    Dim varCapWizDownLoadDate As Date = mobj_ProfileManager.GetCapWiz_LastUpdateDate

    'Set Bindings
    viewModel.GetAllCapWizUsers = True
    ' By default the range covers the 30 days ending now, from Date.Now minus 30 days up to
    ' Date.Now.
    viewModel.UpdatedMin = Date.Now - TimeSpan.FromDays(30)
    viewModel.UpdatedMax = Date.Now
    ' Only when the stored date is exactly 1 January 1900 does the range start move back to that
    ' date. Any other stored date keeps the 30-day default.
    If varCapWizDownLoadDate.Year = 1900 AndAlso varCapWizDownLoadDate.Month = 1 AndAlso varCapWizDownLoadDate.Day = 1 Then viewModel.UpdatedMin = varCapWizDownLoadDate
    ' OnPropertyChanged writes each control change back to viewModel at once, so its properties
    ' always match what the user sees.
    rdoDownloadAll.DataBindings.Add("Checked", viewModel, "GetAllCapWizUsers", True, DataSourceUpdateMode.OnPropertyChanged)
    dteDownloadUpdatedMinDate.DataBindings.Add("Value", viewModel, "UpdatedMin", True, DataSourceUpdateMode.OnPropertyChanged)
    dteDownloadUpdatedMaxDate.DataBindings.Add("Value", viewModel, "UpdatedMax", True, DataSourceUpdateMode.OnPropertyChanged)
    ' DataSourceUpdateMode.Never makes these bindings one-way: the view model's UseDateRange
    ' enables or disables the date pickers and label, and the controls never write back.
    dteDownloadUpdatedMinDate.DataBindings.Add("Enabled", viewModel, "UseDateRange", True, DataSourceUpdateMode.Never)
    dteDownloadUpdatedMaxDate.DataBindings.Add("Enabled", viewModel, "UseDateRange", True, DataSourceUpdateMode.Never)
    lblDownloadRangeTo.DataBindings.Add("Enabled", viewModel, "UseDateRange", True, DataSourceUpdateMode.Never)
    ' The end picker's MinDate follows UpdatedMaxMinDate, so the picker refuses an end date
    ' earlier than that value. Formatting is off for this binding because MinDate takes the raw
    ' value.
    dteDownloadUpdatedMaxDate.DataBindings.Add("MinDate", viewModel, "UpdatedMaxMinDate", False, DataSourceUpdateMode.Never)
    lblUpdateCapWizProfiles.DataBindings.Add("Text", viewModel, "SearchDescription", False, DataSourceUpdateMode.Never)
End Sub

Private Sub GetCapWiz_Data()
    'Get the CapWiz data
    Try
        Dim objCapWizDG As New IG_Data("")
        ' Each query left-joins Profile, so CapWiz rows with no matching profile still appear,
        ' with ReportName set to 'Profile Match Not Found'. Rows are sorted by the profile's ASF
        ' column.
        Dim sql_Profile As String = "Select ISNULL(ReportName, 'Profile Match Not Found') as ReportName, CapWiz_Profiles.* " & _
                            "From CapWiz_Profiles Left Outer Join Profile On CapWiz_Profiles.ProfileID = Profile.ProfileID Order By Profile.ASF"
        ' Officials reach profiles through CapWiz_ProfileOfficials with an inner join, so only
        ' officials linked in that table are returned. An official linked to several profiles
        ' appears once per link.
        Dim sql_Officials As String = "Select ISNULL(ReportName, 'Profile Match Not Found') as ReportName, CapWiz_Officials.* " &
                            "From CapWiz_Officials Join CapWiz_ProfileOfficials on CapWiz_Officials.officialId = CapWiz_ProfileOfficials.officialId Left Outer Join  Profile " &
                            "on CapWiz_ProfileOfficials.ProfileID = Profile.ProfileId Order By Profile.ASF"
        Dim sql_Actions As String = "Select ISNULL(ReportName, 'Profile Match Not Found') as ReportName, CapWiz_ProfileActions.* " & _
                            "From CapWiz_ProfileActions Left Outer Join  Profile On CapWiz_ProfileActions.ProfileID = Profile.ProfileID Order By Profile.ASF"
        Dim sql_Messages As String = "Select ISNULL(ReportName, 'Profile Match Not Found') as ReportName, CapWiz_ProfileMessages.* " & _
                            "From CapWiz_ProfileMessages Left Outer Join  Profile On CapWiz_ProfileMessages.ProfileID = Profile.ProfileID Order By Profile.ASF"
        Dim dt_Profiles As New DataTable
        Dim dt_Officials As New DataTable
        Dim dt_Actions As New DataTable
        Dim dt_Messages As New DataTable

        ' All four tables are filled through the same IG_Data object before any grid is bound.
        objCapWizDG.GetDataAdapter(sql_Profile, Nothing, Nothing, CommandType.Text, Nothing).Fill(dt_Profiles)
        objCapWizDG.GetDataAdapter(sql_Officials, Nothing, Nothing, CommandType.Text, Nothing).Fill(dt_Officials)
        objCapWizDG.GetDataAdapter(sql_Actions, Nothing, Nothing, CommandType.Text, Nothing).Fill(dt_Actions)
        objCapWizDG.GetDataAdapter(sql_Messages, Nothing, Nothing, CommandType.Text, Nothing).Fill(dt_Messages)

        ' DataMember is cleared before DataSource is set so each grid binds to the DataTable
        ' itself rather than to a named member.
        dgCapWizProfiles.DataMember = ""
        dgCapWizProfiles.DataSource = dt_Profiles
        ' The ReportName column is moved to the first visible position and widened to 200. This
        ' code expects that column to exist in every result set.
        dgCapWizProfiles.Columns("ReportName").VisibleIndex = 0
        dgCapWizProfiles.Columns("ReportName").Width = 200
        dgCapWizOfficials.DataMember = ""
        dgCapWizOfficials.DataSource = dt_Officials
        dgCapWizOfficials.Columns("ReportName").VisibleIndex = 0
        dgCapWizOfficials.Columns("ReportName").Width = 200
        dgCapWizActions.DataMember = ""
        dgCapWizActions.DataSource = dt_Actions
        dgCapWizActions.Columns("ReportName").VisibleIndex = 0
        dgCapWizActions.Columns("ReportName").Width = 200
        dgCapWizMessages.DataMember = ""
        dgCapWizMessages.DataSource = dt_Messages
        dgCapWizMessages.Columns("ReportName").VisibleIndex = 0
        dgCapWizMessages.Columns("ReportName").Width = 200
        ' The data object is disposed only after all fills have finished.
        objCapWizDG.Dispose()

        'Allow for the email addresses to be hyperlinked
        Dim GridHandlerObject As New IG_DataGridUtilities
        ' Hyperlinks are added after binding so they apply to the columns just created. dgProfiles
        ' is included here as well.
        GridHandlerObject.AddEmailAndURLHyperlinks(dgCapWizActions, Me)
        GridHandlerObject.AddEmailAndURLHyperlinks(dgCapWizMessages, Me)
        GridHandlerObject.AddEmailAndURLHyperlinks(dgCapWizOfficials, Me)
        GridHandlerObject.AddEmailAndURLHyperlinks(dgCapWizProfiles, Me)
        GridHandlerObject.AddEmailAndURLHyperlinks(dgProfiles, Me)
    Catch ex As Exception
        ' Any failure is passed to the caller, which must handle it.
        Throw ex
    End Try
End Sub

Private Sub cmdSelectProfiles_Click(sender As Object, e As EventArgs) Handles cmdSelectProfiles.Click
    Try
        ' The browser opens in lookup mode. Its result is used only when the dialog returns OK.
        Dim objFrm As New frmProfilesBrowser
        objFrm.IsLookUpForm = True
        If objFrm.ShowDialog = DialogResult.OK Then
            ' mary_ProfileIDs is a class field, so the selected IDs stay available to other
            ' handlers after this one returns.
            mary_ProfileIDs = objFrm.ReturnProfileIDs ' Now yo have the IDs in ARRAY
            ' Clearing the table first makes each selection replace, not add to, the rows loaded
            ' before.
            dsCapWiz.Tables(0).Clear()

            'Get Addresses that match the ProfileID 
            Dim objDataGroup As New IG_Data("")

            'Map to Database fields
            'EXTERNAL_ID = ProfileId
            'FIRST = FirstName
            'LAST = LastName
            'Prefix = Prefix
            'ADDRESS = Address1
            'City =  City
            'State = State
            'AZIP = Zip 
            'BZIP =  ZipExt 
            'PHONE = WorkPhone
            'FAX = Fax
            Dim sql As String = "Select ProfileID as EXTERNAL_ID, FirstName as FIRST, LastName as LAST, Prefix, Email, " &
                            "Address1 as ADDRESS, City, State, Zip as AZIP, " &
                            "ZipExt as BZIP, " &
                            "WorkPhone as PHONE, Fax " &
                            " From Profile Where ProfileID in (" & objDataGroup.ConvertArraylistToCommaSeperatedString(mary_ProfileIDs) & ")"

            ' The column aliases in the SQL above rename Profile fields to the FIRST, LAST, AZIP,
            ' BZIP and similar names used by the grid. The IN list is built from the selected IDs
            ' joined by commas.
            objDataGroup.GetDataAdapter(sql, Nothing, Nothing, CommandType.Text, Nothing).Fill(dsCapWiz.Tables(0))
            ' Both action buttons depend on the row count. For example, if none of the selected
            ' IDs match a Profile row, the count is 0 and both buttons are disabled.
            If dsCapWiz.Tables(0).Rows.Count > 0 Then
                cmdSync.Enabled = True
                cmdUpdateReps.Enabled = True
            Else
                cmdSync.Enabled = False
                cmdUpdateReps.Enabled = False
            End If
        End If
    Catch ex As Exception
        ' Errors are recorded through IG_Error with user, database, stack trace and inner
        ' exception, then shown to the user. The form stays open after the error.
        Dim objError As New IG_Error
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
        MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Try
End Sub

Private Sub cmdSync_Click(sender As Object, e As EventArgs) Handles cmdSync.Click
    'User has selected Profiles and they are sent to CapWiz
    Dim intButtonClicked As DialogResult = Nothing
    intButtonClicked = MessageBox.Show("Are you sure you want to upload these Profiles to CapWiz?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
    ' Only a No answer stops here. Yes continues to the upload.
    If intButtonClicked = DialogResult.No Then Exit Sub

    Me.Cursor = Cursors.WaitCursor
    Try
        ' A background-process entry is registered first, and its id is kept in
        ' mint_SyncBackgroundProcessId for use once the work finishes.
        mint_SyncBackgroundProcessId = IG_BackgroundProcess.BackgroundProcessAdd("CapWiz data syncing")
        MessageBox.Show("This will occur in the background.  You will be notified when it is finished sending.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' The selected mode's text is the worker argument. RunWorkerAsync throws if
        ' BackgroundWorker3 is still busy, and that lands in the Catch below.
        BackgroundWorker3.RunWorkerAsync(ddMode.SelectedItem.ToString)

    Catch ex As Exception
        Dim objError As New IG_Error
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
        MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
    Finally
        ' The wait cursor covers only the start of the upload. It resets as soon as the worker has
        ' been launched, not when the upload ends.
        Me.Cursor = Cursors.Default
    End Try
End Sub

End Class
