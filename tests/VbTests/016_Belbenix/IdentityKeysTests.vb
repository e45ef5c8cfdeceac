' Drives the profile web-tab form through reflection: it saves two URLs for a freshly inserted
' profile, deletes one by selecting its grid row, and checks that each row had its own
' ProfileURLID and that the right row was removed. Member and Invoke reach the form's non-public
' controls and handlers, and MessageBoxes.Watch records the message boxes the form shows. The
' constructor swaps the application connection string and license context, and Dispose restores
' both.
Imports System.Data.SqlClient
Imports System.Reflection
Imports BelreNo
Imports Belbenix
Imports Xunit

''' <summary>
''' Rows that the program finds again by the key the database gives them, against the SQL Server stand-in:
''' a URL saved on the profile's web tab (frmProfilesMainWeb) is listed with its ProfileURLID and deleted by it.
''' </summary>
Public Class IdentityKeysTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    Private ReadOnly mstr_ConnectionString As String
    Private ReadOnly mstr_OldConnectionString As String
    ''' <summary>
    ''' License context before the switch to design time, restored in Dispose so later tests are not
    ''' left in design-time mode.
    ''' </summary>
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
        ' Finds a property by name whether public or not; an unknown name makes GetProperty return
        ' Nothing and the call fails with NullReferenceException.
        Return form.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(form, Nothing)
    End Function

    Private Shared Sub Invoke(form As Object, name As String, ParamArray args() As Object)
        Try
            form.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).Invoke(form, args)
        Catch ex As TargetInvocationException
            ' Rethrows the handler's own exception with its original stack, so a failing form
            ' method shows its real error rather than the reflection wrapper.
            System.Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
        End Try
    End Sub

    Private Function Scalar(sql As String) As Object
        Using cn As New SqlConnection(mstr_ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    <Fact>
    Public Sub AProfileUrlSavedOnTheWebTabIsListedAndDeletedByItsKey()
        ' Both statements run in one batch so SCOPE_IDENTITY returns the new profile's key; it
        ' comes back as a decimal, hence CInt.
        Dim profileID As Integer = CInt(Scalar("INSERT INTO Profile (OrgInd, OrgName, FirstName, LastName, ASF, Email, DateCreated) VALUES (0, '', 'Ann', 'Lee', 'Lee, Ann', '', GETDATE()); SELECT SCOPE_IDENTITY()"))
        Dim form As Object = Activator.CreateInstance(GetType(IG_Invoice).Assembly.GetType("Belbenix.frmProfilesMainWeb", True))
        ' A late-bound assignment on a value typed as Object.
        form.ProfileID = profileID
        Invoke(form, "GetURLType")

        Dim messages As New List(Of String)
        ' The watcher records message box texts while the form runs and is aborted once the delete
        ' is done.
        Dim watcher As System.Threading.Thread = MessageBoxes.Watch(messages)
        For Each url As String In {"http://one.example", "http://two.example"}
            Member(form, "rdoNew").Checked = True
            Member(form, "txtProfileURL").Text = url
            Invoke(form, "cmdSaveProfileURL_Click", Member(form, "cmdSaveProfileURL"), EventArgs.Empty)
        Next
        ' The list shows both URLs, each with its own key; the first is selected and deleted from the grid's menu.
        Dim grid As Object = Member(form, "dgProfileURLs")
        Dim ids As New List(Of Integer)
        ' Every row's key is collected, and only the row showing the first URL is selected, so the
        ' menu's delete acts on that one row.
        For Each row As Object In grid.DataRows
            ids.Add(CInt(row.Cells("ProfileURLID").Value))
            row.IsSelected = (CStr(row.Cells("URL").Value) = "http://one.example")
        Next
        ' The remaining-row checks below fail unless the delete removed exactly the selected row's
        ' record.
        Invoke(form, "MenuItem74_Click", Member(form, "MenuItem74"), EventArgs.Empty)
        watcher.Abort()

        Assert.Equal({"URL Saved.", "URL Saved.", "URL Deleted."}, messages.ToArray())
        ' If both rows had the same ProfileURLID, Distinct would leave one key.
        Assert.Equal(2, ids.Distinct().Count())
        Assert.Equal("http://two.example", CStr(Scalar("SELECT URL FROM ProfileURL WHERE ProfileID = " & profileID)))
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM ProfileURL WHERE ProfileID = " & profileID)))
    End Sub
End Class
