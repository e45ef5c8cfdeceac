Imports System.Data.SqlClient
Imports System.Reflection
Imports BelreNo
Imports Belbenix
Imports Xunit

''' <summary>
''' The profile screen (frmProfilesMain) against the SQL Server stand-in: it loads a profile with its
''' own GetProfiles (daProfiles, then the notes and member rows through daProfileNotes and daMember),
''' and its save, UpdateProfileTable, writes an edited profile field and the profile's notes in one
''' transaction through the form's adapters.
''' </summary>
Public Class ProfilesMainTests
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

    ''' <summary>The form's Friend methods (GetProfiles, UpdateProfileTable).</summary>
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
    Public Sub AProfileIsLoadedAndItsEditedFieldAndNotesAreSaved()
        Dim messages As New List(Of String)
        Dim watcher As System.Threading.Thread = MessageBoxes.Watch(messages)
        Dim profileID As Integer = CInt(Scalar("INSERT INTO Profile (OrgInd, OrgName, ASF, Email, Address1, Address2, City, State, Zip, ZipExt, County, Country, PhoneDefault, WorkPhone, HomePhone, Fax, Ext, Member, Prospect, AssignedTo, InheritAddressFrom, DateCreated) " &
                                                  "VALUES (1, 'Acme', 'Acme', '', '1 Main St', '', 'Dover', 'DE', '19901', '', '', '', 'Work', '555-0100', '', '', '', 0, 0, 0, 0, GETDATE()); SELECT SCOPE_IDENTITY()", 0))
        Dim noteID As Integer = CInt(Scalar("INSERT INTO ProfileNotes (ProfileID, Notes) VALUES (@ID, 'Called in May'); SELECT SCOPE_IDENTITY()", profileID))
        Scalar("INSERT INTO Member (ProfileID, MemberType, Inactive) VALUES (@ID, 'Regular', 1)", profileID)
        Scalar("UPDATE Settings SET Sales_ProspectProtection = 0", 0)

        Dim form As Object = Activator.CreateInstance(GetType(IG_Invoice).Assembly.GetType("Belbenix.frmProfilesMain", True))
        ' What the profile browser's search hands the screen: the SQL of the profiles to show.
        Invoke(form, "GetProfiles", "Select * From Profile Where ProfileID = " & profileID, False, False, 0)

        Dim profiles As DataTable = Member(Of DataSet)(form, "DsProfiles1").Tables("Profile")
        Dim notes As DataTable = Member(Of DataSet)(form, "DsProfileNotes1").Tables("ProfileNotes")
        Assert.Equal(1, profiles.Rows.Count)
        Assert.Equal("Acme", CStr(profiles.Rows(0)("OrgName")))
        Assert.Equal("Called in May", CStr(notes.Select("ProfileID = " & profileID).Single()("Notes")))
        Assert.Equal("Regular", CStr(Member(Of DataSet)(form, "DsMember1").Tables("Member").Select("ProfileID = " & profileID).Single()("MemberType")))

        ' The organization-name box shows the loaded row through its binding (live once the box's window exists, as on
        ' screen); an edit typed into it is what the save writes.
        Dim orgNameBox As Object = Member(Of Object)(form, "txtOrgName")
        Dim boxWindow As IntPtr = orgNameBox.Handle
        Assert.Equal("Acme", CStr(orgNameBox.Text))
        orgNameBox.Text = "Acme Tools"
        orgNameBox.DataBindings("Text").WriteValue() ' what leaving the box (its validation) does
        notes.Select("ProfileID = " & profileID).Single()("Notes") = "Called in May; renews in June"
        ' The Save button's work: notes, member and profile rows in one transaction.
        Invoke(form, "UpdateProfileTable")
        watcher.Abort()
        Assert.Empty(messages)

        Assert.Equal("Acme Tools", CStr(Scalar("SELECT OrgName FROM Profile WHERE ProfileId = @ID", profileID)))
        Assert.Equal("Called in May; renews in June", CStr(Scalar("SELECT Notes FROM ProfileNotes WHERE noteid = @ID", noteID)))
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM ProfileNotes WHERE ProfileID = @ID", profileID)))
        Assert.Null(profiles.GetChanges())
    End Sub
End Class
