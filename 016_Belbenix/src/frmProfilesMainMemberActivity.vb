' Shows the member activity records of one profile in a data-bound grid and lets the user add,
' open, delete, inactivate, refresh and export them. On load, GetSetUp attaches the grid's context
' menu and applies form defaults. It then fills the grid through GetData, filtered by ProfileID,
' and finally restricts the menu and text boxes for view-only users. Every action that changes
' records ends by calling GetData again, so the grid is reloaded from the database. ProfileID has
' to be assigned before the form loads, because both the query and the insert dialog use it.
Imports BelreNo

Public Class frmProfilesMainMemberActivity
    Inherits WC_WindowsForm

#Region "Properties"

    ''' <summary>
    ''' Backing field for ProfileID. It stays 0 unless a caller sets it, and then the query filters
    ''' on ProfileID = 0.
    ''' </summary>
    Private mint_ProfileID As Integer = 0

    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal Value As Integer)
            mint_ProfileID = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Any setup failure, including one rethrown from GetData, is caught here. Its date, user,
    ''' database, stack trace, message, inner exception and form name are put into an IG_Error and
    ''' RecordError is called, so the exception does not leave the Load event.
    ''' </summary>
    Private Sub frmProfilesMainMemberActivity_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            GetSetUp()

        Catch ex As Exception
            Dim myErrorObject As IG_Error = New IG_Error
            myErrorObject.ErrorDate = Date.Now.ToString
            myErrorObject.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            myErrorObject.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            myErrorObject.StackTrace = ex.StackTrace
            myErrorObject.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then myErrorObject.InnerException = ex.InnerException.ToString
            myErrorObject.FormName = Me.Name
            myErrorObject.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' The security step runs last, so it disables the items of the menu attached here and acts on
    ''' the controls after ApplyDefaults has run.
    ''' </summary>
    Private Sub GetSetUp()
        'This form only works in data bound column mode so we need to set the context menu here
        dgMemberActivity.ContextMenu = mnuMemberActivity

        Dim myDefaultsObject As New FormSetUp
        myDefaultsObject.ApplyDefaults(Me)

        GetData()

        SetMemberActivityTabSecurity()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid's data: it picks one of two queries based on
    ''' chkShowInactiveActivityRecords, clears the dataset and fills its first table. The activity
    ''' type name comes from a left join, so it is null when the type is missing. EntityName comes
    ''' from the Reportname of the profile linked to the entity, or '' when none matches. Rows are
    ''' ordered by newest ActivityDate first.
    ''' </summary>
    Sub GetData()
        Try
            Dim mystrSql As String = ""
            ' Unchecked means only active rows: for ProfileID 42 the filter becomes "Inactive = 0
            ' AND ProfileID = 42".
            If chkShowInactiveActivityRecords.Checked = False Then
                mystrSql = "Select MemberActivity.ActivityID, MemberActivity.ProfileID, MemberActivity.ActivityTypeID, " & _
                           "MemberActivity.ActivityDate, MemberActivity.Descr, MemberActivity.DateCreated, " & _
                           "MemberActivity.DateChanged, MemberActivity.ChangedBy, MemberActivity.EntityID, " & _
                           "MemberActivity.ExternalID, MemberActivity.PrimaryEntity, MemberActivity.Member, " & _
                           "MemberActivity.Prospect, MemberActivity.Source, MemberActivity.Status, " & _
                           "MemberActivity.MemberSince, MemberActivity.ActivityStartDate, " & _
                           "MemberActivity.ActivityEndDate, MemberActivity.Inactive, MemberActivity.DateInactive, MemberActivity.ActivityValue, " & _
                           "MemberActivityType.ActivityType AS ActivityType, " & _
                           "ISNULL((Select Reportname From Entity " & _
                           "Inner Join Profile on Entity.ProfileID = Profile.ProfileID " & _
                           "Where Entity.EntityID = MemberActivity.EntityID), '') as EntityName " & _
                           "From MemberActivity " & _
                           "Left Outer Join MemberActivityType On MemberActivity.ActivityTypeID = " & _
                           "MemberActivityType.ActivityTypeID " & _
                           "Where Inactive = 0 AND " & _
                           "ProfileID = " & mint_ProfileID.ToString & " " & _
                           "Order By ActivityDate Desc "

            Else

                ' Same column list as the active-only query, with only the Inactive filter
                ' dropped, so the grid columns match in both modes.
                mystrSql = "Select MemberActivity.ActivityID, MemberActivity.ProfileID, MemberActivity.ActivityTypeID, " & _
                           "MemberActivity.ActivityDate, MemberActivity.Descr, MemberActivity.DateCreated, " & _
                           "MemberActivity.DateChanged, MemberActivity.ChangedBy, MemberActivity.EntityID, " & _
                           "MemberActivity.ExternalID, MemberActivity.PrimaryEntity, MemberActivity.Member, " & _
                           "MemberActivity.Prospect, MemberActivity.Source, MemberActivity.Status, " & _
                           "MemberActivity.MemberSince, MemberActivity.ActivityStartDate, " & _
                           "MemberActivity.ActivityEndDate, MemberActivity.Inactive, MemberActivity.DateInactive, MemberActivity.ActivityValue, " & _
                           "MemberActivityType.ActivityType AS ActivityType, " & _
                           "ISNULL((Select Reportname From Entity " & _
                           "Inner Join Profile on Entity.ProfileID = Profile.ProfileID " & _
                           "Where Entity.EntityID = MemberActivity.EntityID), '') as EntityName " & _
                           "From MemberActivity " & _
                           "Left Outer Join MemberActivityType On MemberActivity.ActivityTypeID = " & _
                           "MemberActivityType.ActivityTypeID " & _
                           "Where ProfileID = " & mint_ProfileID.ToString & " " & _
                           "Order By ActivityDate Desc "
            End If

            ' Clearing before Fill makes a refresh replace the rows instead of appending
            ' duplicates.
            DsMemberActivity1.Clear()
            Dim myData As New IG_Data("")
            myData.GetDataAdapter(mystrSql, Nothing, Nothing, CommandType.Text, Nothing).Fill(DsMemberActivity1.Tables(0))
            myData.Dispose()

        Catch ex As Exception
            ' Errors go back to the caller to report; the Load handler logs them.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Exports the grid's contents to an Excel file through the grid itself, so the export follows
    ''' what the grid holds.
    ''' </summary>
    Private Sub cmdExcelMembershipActivity_Click(sender As Object, e As EventArgs) Handles cmdExcelMembershipActivity.Click
        Dim myExportObject As New IG_ExcelExport
        myExportObject.CreateExcelFileFromXceedGrid(dgMemberActivity)
        myExportObject = Nothing
    End Sub

    ''' <summary>
    ''' Only ViewOnly changes anything; None and ViewandEdit leave the menu and text boxes as they
    ''' are. ViewOnly disables every context menu item, which blocks add, open, delete and
    ''' inactivate, and makes the text boxes read-only. The security element name is passed exactly
    ''' as written, including its leading spaces.
    ''' </summary>
    Private Sub SetMemberActivityTabSecurity()
        Dim myUserSecurityObject As New IG_UserSecurity
        Dim mynAccessType = myUserSecurityObject.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    Member Activity Tab")
        Select Case mynAccessType
            Case enumAccessType.None
            Case enumAccessType.ViewOnly 'This is the only way the user cannot add/edit/delete
                For Each item As MenuItem In mnuMemberActivity.MenuItems
                    item.Enabled = False
                Next
                MakeTextBoxesReadOnly()
            Case enumAccessType.ViewandEdit
        End Select
    End Sub

    ''' <summary>
    ''' Reaches only two levels. A text box placed directly on the form, or directly inside a
    ''' top-level container, becomes read-only; text boxes nested deeper are not visited.
    ''' </summary>
    Private Sub MakeTextBoxesReadOnly()
        Dim intX As Integer = 0
        Do Until intX > Controls.Count - 1
            If TypeOf Controls.Item(intX) Is TextBox Then
                CType(Controls.Item(intX), TextBox).ReadOnly = True
            Else
                For Each myControl As Control In Controls.Item(intX).Controls
                    If TypeOf myControl Is TextBox Then
                        CType(myControl, TextBox).ReadOnly = True
                    End If
                Next
            End If
            intX = intX + 1
        Loop
    End Sub

    ''' <summary>
    ''' Opens the insert dialog modally, seeded with the current profile ID through its text box.
    ''' The grid is reloaded only when the dialog returns OK, so a cancel leaves it untouched.
    ''' </summary>
    Private Sub MenuItem52_Click(sender As Object, e As EventArgs) Handles MenuItem52.Click

        Me.Cursor = Cursors.WaitCursor

        Dim myInsertForm As New frmMemberActivityInsert
        myInsertForm.txtProfileID.Text = mint_ProfileID.ToString
        myInsertForm.IsDialog = True
        myInsertForm.ShowDialog()

        'Get Data
        If myInsertForm.DialogResult = DialogResult.OK Then
            GetData()
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Every row is scanned and each selected row overwrites myActivityID, so with several rows
    ''' selected the last one wins. With none selected the ID stays 0 and no dialog opens.
    ''' </summary>
    Private Sub MenuItem53_Click(sender As Object, e As EventArgs) Handles MenuItem53.Click
        Dim myActivityID As Integer = 0
        For Each myrow As Xceed.Grid.DataRow In dgMemberActivity.DataRows
            If myrow.IsSelected Then myActivityID = CType(CType(myrow, Xceed.Grid.CellRow).Cells.Item("ActivityID").Value, Integer)
        Next
        If myActivityID > 0 Then
            Dim myActivityDialog As New frmMemberActivityMain
            myActivityDialog.ActivityID = myActivityID
            myActivityDialog.ShowDialog()

            If myActivityDialog.DialogResult = DialogResult.OK Then
                GetData()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes every selected row inside one transaction on a single connection. Either all
    ''' deletions are committed together, or the failure is handed to RollBackTransaction. The
    ''' confirmation is checked by comparing the result's string form with "Yes".
    ''' </summary>
    Private Sub MenuItem54_Click(sender As Object, e As EventArgs) Handles MenuItem54.Click

        Me.Cursor = Cursors.WaitCursor

        If MessageBox.Show("Are you sure you want to delete this activity?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            Dim myActivity As New IG_MemberActivity
            Dim myData As New IG_Data("")
            myData.Connection.Open()
            Dim myTransaction As SqlClient.SqlTransaction
            myTransaction = myData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
            Try
                For Each myrow As Xceed.Grid.DataRow In dgMemberActivity.DataRows
                    If myrow.IsSelected Then
                        ' A single IG_MemberActivity object is reused; only its ActivityID changes
                        ' before each delete.
                        myActivity.ActivityID = CType(CType(myrow, Xceed.Grid.CellRow).Cells.Item("ActivityID").Value, Integer)

                        myActivity.DeleteActivity(myData.Connection, myTransaction)
                    End If
                Next
                ' The commit comes before the message and the reload. With no rows selected, an
                ' empty transaction is committed and the message still appears.
                myTransaction.Commit()
                myData.Connection.Close()
                myData.Dispose()

                MessageBox.Show("Selected Activity Records Deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                GetData()

            Catch ex As Exception
                ' Receives the transaction and the exception from any failing delete, so no
                ' deletion from the batch is committed.
                IG_SQLTransaction.RollBackTransaction(myTransaction, ex)
            End Try
        End If

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cmdRefreshActivity_Click(sender As Object, e As EventArgs) Handles cmdRefreshActivity.Click
        GetData()
    End Sub

    ''' <summary>
    ''' Inactivates the selected rows one call at a time, passing today's date as a short date
    ''' string. The calls share no transaction, so if one fails partway, the rows already processed
    ''' stay inactivated. After the reload, inactivated rows vanish unless the show-inactive box is
    ''' checked.
    ''' </summary>
    Private Sub MenuItem56_Click(sender As Object, e As EventArgs) Handles MenuItem56.Click
        Try
            Dim myActivity As New IG_MemberActivity
            For Each myrow As Xceed.Grid.DataRow In dgMemberActivity.DataRows
                If myrow.IsSelected Then
                    myActivity.InactivateMemberActivity(CType(CType(myrow, Xceed.Grid.CellRow).Cells.Item("ActivityID").Value, Integer), Date.Today.ToShortDateString)
                End If
            Next
            myActivity.Dispose()
            MessageBox.Show("Activity Records Inactivated", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

            GetData()

        Catch ex As Exception
            ' Builds and records the same error details as the Load handler, but shows the message
            ' with an Error icon.
            Dim myErrorObject As IG_Error = New IG_Error
            myErrorObject.ErrorDate = Date.Now.ToString
            myErrorObject.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            myErrorObject.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            myErrorObject.StackTrace = ex.StackTrace
            myErrorObject.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then myErrorObject.InnerException = ex.InnerException.ToString
            myErrorObject.FormName = Me.Name
            myErrorObject.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


End Class
