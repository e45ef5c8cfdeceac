Imports System.Data.SqlClient
Imports System.Reflection
Imports BelreNo
Imports Belbenix
Imports Xunit

''' <summary>
''' The task screen (frmTasksMain) against the SQL Server stand-in: the task browser hands it the IDs of the tasks
''' to show (AddTaskID), GetTasks loads them through daTasks, the edit boxes show the current task through their
''' bindings, and the save, UpdateTaskTable, writes an edit typed into a box through daTasks.
''' </summary>
Public Class TasksMainTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    Private ReadOnly mstr_ConnectionString As String
    Private ReadOnly mstr_OldConnectionString As String
    Private ReadOnly mobj_OldLicenseContext As System.ComponentModel.LicenseContext

    Public Sub New(fixture As SqlServerFixture)
        mstr_ConnectionString = fixture.ConnectionString
        mstr_OldConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        WC_ApplicationManager.ApplicationInstance.ConnectionString = fixture.ConnectionString
        ' WC_WindowsForm reads its session ID from the WPF main window, which does not run here;
        ' in design-time mode it takes 0 instead, as when the designer builds the form.
        mobj_OldLicenseContext = System.ComponentModel.LicenseManager.CurrentContext
        System.ComponentModel.LicenseManager.CurrentContext = New System.ComponentModel.Design.DesigntimeLicenseContext()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        System.ComponentModel.LicenseManager.CurrentContext = mobj_OldLicenseContext
        WC_ApplicationManager.ApplicationInstance.ConnectionString = mstr_OldConnectionString
    End Sub

    ''' <summary>The form's Friend designer members (data sets, adapters).</summary>
    Private Shared Function Member(Of T)(form As Object, name As String) As T
        Return CType(form.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(form, Nothing), T)
    End Function

    ''' <summary>The form's Friend methods (AddTaskID, GetTasks, UpdateTaskTable).</summary>
    Private Shared Sub Invoke(form As Object, name As String, ParamArray args() As Object)
        Try
            form.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).Invoke(form, args)
        Catch ex As TargetInvocationException
            System.Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
        End Try
    End Sub

    Private Function Scalar(sql As String, id As Integer) As Object
        Using cn As New SqlConnection(mstr_ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("@ID", id)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    <Fact>
    Public Sub ATaskIsLoadedAndANoteTypedIntoItsBoxIsSaved()
        Dim messages As New List(Of String)
        Dim watcher As System.Threading.Thread = MessageBoxes.Watch(messages)
        Scalar("UPDATE Settings SET AUDIT_Tasks = 0", 0)
        Dim taskID As Integer = CInt(Scalar("INSERT INTO Tasks (Descr, Notes, PublicNotes, ProfileID, ProjectID, UserNum, Closed, CreateContactOnClose, IsPublic, TaskType, DateCreated, DateDue) " &
                                             "VALUES ('Renew the lease', 'Left a message', 'We are on it', 0, 0, 0, 0, 0, 1, 'Call', GETDATE(), GETDATE()); SELECT SCOPE_IDENTITY()", 0))

        Dim form As Object = Activator.CreateInstance(GetType(IG_Invoice).Assembly.GetType("Belbenix.frmTasksMain", True))
        ' What the task browser does before it shows the screen: the IDs of the tasks to show.
        Invoke(form, "AddTaskID", taskID)
        Invoke(form, "GetTasks", 0)
        Dim tasks As DataTable = Member(Of DataSet)(form, "DsTasks1").Tables("Tasks")
        Assert.Equal(1, tasks.Rows.Count)

        ' The boxes show the loaded task through their bindings (live once a box's window exists, as on screen).
        Dim notesBox As Object = Member(Of Object)(form, "txtNotes")
        Dim boxWindow As IntPtr = notesBox.Handle
        Assert.Equal("Left a message", CStr(notesBox.Text))
        Assert.Equal("Renew the lease", CStr(Member(Of Object)(form, "txtDescr").Text))
        Assert.True(CBool(Member(Of Object)(form, "chkIsPublic").Checked))
        ' An edit typed into the notes box; leaving the box (its validation) writes it to the row.
        notesBox.Text = "Left a message; called back on Friday"
        notesBox.DataBindings("Text").WriteValue()
        ' The Save button's work (after its confirmation).
        Invoke(form, "UpdateTaskTable")
        watcher.Abort()
        ' the save's own confirmation, and no error (a box still open at the next look is seen again)
        Assert.Equal({"Task Record(s) Saved"}, messages.Distinct().ToArray())

        Assert.Equal("Left a message; called back on Friday", CStr(Scalar("SELECT Notes FROM Tasks WHERE TaskId = @ID", taskID)))
        Assert.Equal("Renew the lease", CStr(Scalar("SELECT Descr FROM Tasks WHERE TaskId = @ID", taskID)))
        Assert.Null(tasks.GetChanges())
    End Sub
End Class
