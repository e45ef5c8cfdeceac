' Tests that an already approved profile change request can't be approved again, by running the
' screen's own code by reflection. The constructor points the shared WC_ApplicationManager
' instance at the fixture's database and switches the license context to design time, and Dispose
' puts both back, so each test leaves them as it found them. The test seeds a profile and a
' ProfileHT request whose ResultCode is already 'A', then loads the grid with processed requests
' and leaves only that request selected. It runs the Approve handler while MessageBoxes.Watch
' closes and records each box, and finally checks the texts and the unchanged row.
Imports System.Data.SqlClient
Imports System.Reflection
Imports BelreNo
Imports Belbenix
Imports Xunit

''' <summary>
''' The profile change requests screen (frmProfileChangeRequests) against the SQL Server stand-in: a request from a
''' person that was already approved, listed with the processed ones and approved again (its Approve menu item), is
''' refused with the screen's message and left as it was.
''' </summary>
Public Class ProfileChangeRequestsTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    Private ReadOnly mstr_ConnectionString As String
    ''' <summary>
    ''' Kept so Dispose can restore the process-wide values the constructor replaces.
    ''' </summary>
    Private ReadOnly mstr_OldConnectionString As String
    Private ReadOnly mobj_OldLicenseContext As System.ComponentModel.LicenseContext

    Public Sub New(fixture As SqlServerFixture)
        mstr_ConnectionString = fixture.ConnectionString
        mstr_OldConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        WC_ApplicationManager.ApplicationInstance.ConnectionString = fixture.ConnectionString
        ' WC_WindowsForm reads its session ID from the WPF main window; in design-time mode it takes 0 instead.
        mobj_OldLicenseContext = System.ComponentModel.LicenseManager.CurrentContext
        System.ComponentModel.LicenseManager.CurrentContext = New System.ComponentModel.Design.DesigntimeLicenseContext()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        System.ComponentModel.LicenseManager.CurrentContext = mobj_OldLicenseContext
        WC_ApplicationManager.ApplicationInstance.ConnectionString = mstr_OldConnectionString
    End Sub

    Private Shared Function Member(form As Object, name As String) As Object
        ' Looked up as a property, not a field: the form's designer controls are reached that way.
        ' A wrong name makes GetProperty return Nothing, which fails here with a null reference.
        Return form.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(form, Nothing)
    End Function

    Private Shared Sub Invoke(form As Object, name As String, ParamArray args() As Object)
        Try
            form.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).Invoke(form, args)
        Catch ex As TargetInvocationException
            ' Rethrows the screen's own exception with its original stack, so a failing handler
            ' shows its real error instead of the reflection wrapper.
            System.Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
        End Try
    End Sub

    ''' <summary>
    ''' Opens a fresh connection for each call and returns the first column of the first row, or
    ''' Nothing when the query returns no rows.
    ''' </summary>
    Private Function Scalar(sql As String) As Object
        Using cn As New SqlConnection(mstr_ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    <Fact>
    Public Sub AnApprovedRequestApprovedAgainIsRefusedWithItsMessage()
        ' Both statements run in one batch, so SCOPE_IDENTITY returns this insert's new ProfileID.
        ' It comes back as a decimal, which CInt narrows.
        Dim profileID As Integer = CInt(Scalar("INSERT INTO Profile (OrgInd, OrgName, FirstName, LastName, ASF, Email, DateCreated) VALUES (0, '', 'Jo', 'Smith', 'Smith, Jo', '', GETDATE()); SELECT SCOPE_IDENTITY()"))
        ' The fixed ProfileHTID lets the last assertion find this request again, and ResultCode
        ' 'A' marks it as already processed.
        Scalar("INSERT INTO ProfileHT (ProfileHTID, ProfileID, ActionCode, ResultCode, DateSubmitted, OrgName, FirstName, LastName, City) " &
               "VALUES (7301, " & profileID & ", 'U', 'A', GETDATE(), '', 'Jo', 'Smith', 'Springfield')")

        Dim form As Object = Activator.CreateInstance(GetType(IG_Invoice).Assembly.GetType("Belbenix.frmProfileChangeRequests", True))
        ' The processed requests of the last month, as the screen lists them once "include processed" is checked.
        Member(form, "chkIncludeProcessedRequests").Checked = True
        Member(form, "dteStartDate").Value = Date.Today.AddMonths(-1)
        Member(form, "dteEndDate").Value = Date.Today
        ' The grid is filled only after the filter controls are set, because the query reads them.
        form.GetProfileChangeRequests(False)
        Dim grid As Object = Member(form, "dgProfileHT")
        Dim request As Object = Nothing
        ' Every other row is deselected so the approve touches only the seeded request; if several
        ' rows read "Change Request", the last one wins.
        For Each row As Object In grid.DataRows
            If CStr(row.Cells("Descr").Value) = "Change Request" Then request = row Else row.IsSelected = False
        Next
        Assert.NotNull(request)
        request.IsSelected = True

        Dim messages As New List(Of String)
        ' Started before the click, because the handler's boxes are modal and would block the test
        ' until closed.
        Dim watcher As System.Threading.Thread = MessageBoxes.Watch(messages)
        Invoke(form, "MenuItem1_Click", Member(form, "MenuItem1"), EventArgs.Empty)
        watcher.Abort()

        ' The refusal comes first, then the closing summary; Distinct drops a text repeated by two
        ' boxes with the same message.
        Assert.Equal({"The Profile Change Request for Jo Smith has already been processed.  It cannot be processed again.",
                      "All valid selected Profile Changes have been saved"}, messages.Distinct().ToArray())
        ' The refusal must leave the stored row with its original ResultCode.
        Assert.Equal("A", CStr(Scalar("SELECT ResultCode FROM ProfileHT WHERE ProfileHTID = 7301")))
    End Sub
End Class
