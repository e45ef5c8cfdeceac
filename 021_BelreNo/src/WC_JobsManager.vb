' Loads the Jobs table into a DataTable and saves its pending changes back through WC_Jobs.
' FillJobs or FillJobs_Async fill a caller's table with every job plus the owner's FullName. The
' caller edits that table, using SetDefaultRowValues for new rows, and then passes it to SaveJobs,
' which reads each row's RowState to choose a delete, insert or update. JobsTable and JobsView
' expose a table held by the manager for binding.
Imports System.Data.SqlClient


Public Class WC_JobsManager
    Private mobj_Jobs As New DataTable("Jobs")

    Public Sub SaveJobs(ByVal Table As DataTable)

        Dim SF_Data As New WC_Data("")
        SF_Data.Connection.Open()
        Dim transaction As SqlClient.SqlTransaction
        ' The connection is opened before the loop, and the transaction is committed only after
        ' every row has been handled. Any exception sends the transaction, together with the
        ' exception, to WC_SQLTransaction.RollBackTransaction.
        transaction = SF_Data.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            ' One WC_Jobs object is reused for all rows. For changed rows every property is
            ' reassigned, so nothing carries over from the previous row.
            Dim SF_Jobs As New WC_Jobs
            For Each row As DataRow In Table.Rows
                If row.RowState = DataRowState.Deleted Then
                    ' A deleted row's current values cannot be read, so the key comes from the
                    ' Original version. DeleteJobs uses only JobID.
                    SF_Jobs.JobID = CType(row.Item("JobID", DataRowVersion.Original), Integer)
                    SF_Jobs.DeleteJobs()
                    Continue For
                End If
                If row.RowState <> DataRowState.Unchanged Then
                    SF_Jobs.JobID = CType(row.Item("JobID"), Integer)
                    SF_Jobs.UserNum = CType(row.Item("UserNum"), Integer)
                    SF_Jobs.Title = CType(row.Item("Title"), String)
                    SF_Jobs.Description = CType(row.Item("Description"), String)
                    SF_Jobs.JobType = CType(row.Item("JobType"), String)
                    SF_Jobs.DeliveryType = CType(row.Item("DeliveryType"), String)
                    SF_Jobs.DisplayType = CType(row.Item("DisplayType"), String)
                    SF_Jobs.SQL = CType(row.Item("SQL"), String)
                    ' Boolean columns become 1 or 0 for the integer flag properties. A DBNull in
                    ' any column read here makes its CType cast throw, which ends the loop and
                    ' goes to the rollback.
                    If (CType(row.Item("ValidateSQL"), Boolean) = True) Then
                        SF_Jobs.ValidateSQL = 1
                    Else
                        SF_Jobs.ValidateSQL = 0
                    End If
                    SF_Jobs.Email = CType(row.Item("Email"), String)
                    SF_Jobs.URL = CType(row.Item("URL"), String)
                    SF_Jobs.Frequency = CType(row.Item("Frequency"), String)
                    SF_Jobs.DayOfWeek = CType(row.Item("DayOfWeek"), Integer)
                    SF_Jobs.DayOfMonth = CType(row.Item("DayOfMonth"), Integer)
                    If (CType(row.Item("NoEndDate"), Boolean) = True) Then
                        SF_Jobs.NoEndDate = 1
                    Else
                        SF_Jobs.NoEndDate = 0
                    End If
                    ' CStr formats the Date using the current culture, and the setter then quotes
                    ' that text for the SQL statement.
                    SF_Jobs.StartDate = CStr(CType(row.Item("StartDate"), Date))
                    SF_Jobs.EndDate = CStr(CType(row.Item("EndDate"), Date))
                    If (CType(row.Item("Inactive"), Boolean) = True) Then
                        SF_Jobs.Inactive = 1
                    Else
                        SF_Jobs.Inactive = 0
                    End If
                    If (CType(row.Item("ShowSummary"), Boolean) = True) Then
                        SF_Jobs.ShowSummary = 1
                    Else
                        SF_Jobs.ShowSummary = 0
                    End If

                    ' Added rows are inserted and Modified rows are updated by JobID. Any other
                    ' state falls through Case Else and writes nothing.
                    Select Case row.RowState
                        Case DataRowState.Added
                            SF_Jobs.InsertJobs()
                        Case DataRowState.Modified
                            SF_Jobs.JobID = CType(row.Item("JobID"), Integer)
                            SF_Jobs.UpdateJobs()
                        Case Else
                    End Select
                End If
            Next
            ' Row states are not reset here, so the table still reports its changes after the
            ' save.
            transaction.Commit()
        Catch Ex As Exception
            WC_SQLTransaction.RollBackTransaction(transaction, Ex)
        Finally
            SF_Data.Dispose()
        End Try
    End Sub

    Public Property JobsTable() As DataTable
        Get
            Return mobj_Jobs
        End Get
        Set(value As DataTable)
            mobj_Jobs = value
        End Set
    End Property

    Public ReadOnly Property JobsView() As DataView
        Get
            ' Returns the DefaultView of whichever table JobsTable holds now, so after the setter
            ' replaces the table the view follows the new one.
            Return mobj_Jobs.DefaultView
        End Get
    End Property


    Public Sub FillJobs(ByVal Table As DataTable)
        Dim SF_Data As New WC_Data("")
        Dim str_Sql As String
        Try
            ' The left outer join keeps jobs whose UserNum has no match in Users. ISNULL gives
            ' those jobs an empty FullName instead of DBNull.
            str_Sql = "Select Jobs.*, FullName = ISNULL(Users.FullName, '') From Jobs Left Outer Join Users On Jobs.UserNum = Users.UserNum"
            Dim adptr As SqlDataAdapter = SF_Data.GetDataAdapter(str_Sql, Nothing, Nothing, CommandType.Text, Nothing)
            ' Fills the table passed in, not the one held in JobsTable.
            adptr.Fill(Table)
        Catch ex As Exception
            Throw ex
        Finally
            SF_Data.Dispose()
        End Try
    End Sub

    Public Sub FillJobs_Async(ByVal Table As DataTable)
        Dim SF_Data As New WC_Data("")
        Dim str_Sql As String
        Try
            str_Sql = "Select Jobs.*, FullName = ISNULL(Users.FullName, '') From Jobs Left Outer Join Users On Jobs.UserNum = Users.UserNum"
            ' Runs the same query as FillJobs, but hands it to WC_Data.FillDataTableAsync.
            SF_Data.FillDataTableAsync(Table, str_Sql, True)
        Catch ex As Exception
            Throw ex
        Finally
            SF_Data.Dispose()
        End Try
    End Sub


    ''' <summary>
    ''' Gives every column that SaveJobs reads a non-null value, so a new row can pass its CType
    ''' casts. JobID 0 is a placeholder because InsertJobs does not write it.
    ''' </summary>
    Public Sub SetDefaultRowValues(ByVal Row As DataRow)
        Row.Item("JobID") = 0
        Row.Item("UserNum") = 0
        Row.Item("Title") = ""
        Row.Item("Description") = ""
        Row.Item("JobType") = ""
        Row.Item("DeliveryType") = ""
        Row.Item("DisplayType") = ""
        Row.Item("SQL") = ""
        Row.Item("ValidateSQL") = False
        Row.Item("Email") = ""
        Row.Item("URL") = ""
        Row.Item("Frequency") = ""
        Row.Item("DayOfWeek") = 0
        Row.Item("DayOfMonth") = 0
        Row.Item("NoEndDate") = False
        Row.Item("StartDate") = Date.Today
        Row.Item("EndDate") = Date.Today
        Row.Item("Inactive") = False
        Row.Item("ShowSummary") = False
    End Sub

    Public Function GetJobTypes() As List(Of String)
        ' Builds a new list on each call, so a caller can change it without affecting later calls.
        Return New List(Of String) From {"dataquerytabular", "webpageemail"}
    End Function

End Class
