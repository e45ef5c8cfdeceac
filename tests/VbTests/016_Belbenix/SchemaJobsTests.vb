' Runs several database jobs through the application's own IG_ classes or the SQL they produce,
' against the fixture's database. The constructor and Dispose swap in the fixture's connection
' string and design-time licensing, then restore them. Each test inserts its own rows, reads back
' the new IDs, and queries by those IDs or by fixed values, so rows left by other tests do not
' disturb it. Scalar and Table are the only direct database access: one returns a single value,
' the other fills a DataTable.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Reflection
Imports BelreNo
Imports Belbenix
Imports Xunit

''' <summary>
''' Jobs of 016 that stopped on db/schema.sql (the MembershipLevel key of the profile browser's join,
''' the profile transactions procedure's end day, keys that the code reads back but that were no IDENTITY), run through the
''' screens' own code or the IG_ classes they call, against the SQL Server stand-in.
''' </summary>
Public Class SchemaJobsTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    Private ReadOnly mstr_ConnectionString As String
    Private ReadOnly mstr_OldConnectionString As String
    Private ReadOnly mobj_OldLicenseContext As LicenseContext

    Public Sub New(fixture As SqlServerFixture)
        mstr_ConnectionString = fixture.ConnectionString
        mstr_OldConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        WC_ApplicationManager.ApplicationInstance.ConnectionString = fixture.ConnectionString
        ' Design time: WC_WindowsForm's constructor then does not ask the WPF main window (none under Mono) for the session ID.
        mobj_OldLicenseContext = LicenseManager.CurrentContext
        LicenseManager.CurrentContext = New Design.DesigntimeLicenseContext()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        WC_ApplicationManager.ApplicationInstance.ConnectionString = mstr_OldConnectionString
        LicenseManager.CurrentContext = mobj_OldLicenseContext
    End Sub

    Private Function Scalar(sql As String) As Object
        Using cn As New SqlConnection(mstr_ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' The adapter builds its own connection from the string, and Fill opens and closes it.
    ''' </summary>
    Private Function Table(sql As String) As DataTable
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(sql, mstr_ConnectionString)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    <Fact>
    Public Sub The_all_members_view_finds_a_member_with_its_level_and_main_contact()
        Dim intLevel As Integer = CInt(Scalar("Insert Into MembershipLevel (Name) Values ('Gold'); Select SCOPE_IDENTITY()"))
        ' The organization is a member and points at the new level, which is what the view's join
        ' resolves to "Gold".
        Dim intOrg As Integer = CInt(Scalar("Insert Into Profile (OrgInd, OrgName, ReportName, ASF, Member, Inactive, MembershipLevelId) Values (1, 'Acme Supply', 'Acme Supply', 'ACME', 1, 0, " & intLevel & "); Select SCOPE_IDENTITY()"))
        Dim intContact As Integer = CInt(Scalar("Insert Into Profile (OrgInd, FirstName, LastName, ReportName, ASF, Member, Inactive) Values (0, 'Ada', 'Byron', 'Byron, Ada', 'Ada Byron', 0, 0); Select SCOPE_IDENTITY()"))
        ' Links the organization to the contact and marks the contact as its main contact.
        Scalar("Insert Into ProfileRelations (ProfileID, RelProfileID, MainContact) Values (" & intOrg & ", " & intContact & ", 1)")

        ' GetCommonDataView_AllMembers returns SQL text, which Table runs.
        Dim dt As DataTable = Table(New IG_CommonDataViews().GetCommonDataView_AllMembers())

        ' Single fails if the join yields no row or several for the organization, so duplicates
        ' from the join would fail here.
        Dim row As DataRow = dt.Rows.Cast(Of DataRow).Single(Function(r) CInt(r("ProfileID")) = intOrg)
        Assert.Equal("Gold", row("MembershipLevelName").ToString())
        ' "Ada Byron" is the contact's ASF value, not its ReportName "Byron, Ada".
        Assert.Equal("Ada Byron", row("MainContactName").ToString())
    End Sub

    <Fact>
    Public Sub A_deleted_template_is_found_by_the_id_its_insert_gave()
        Dim objFirst As New IG_HTMLTemplates With {.Title = "Welcome", .HTML = "<p>Hi</p>"}
        objFirst.InsertHTMLTemplates()
        Dim objSecond As New IG_HTMLTemplates With {.Title = "Renewal", .HTML = "<p>Renew</p>"}
        objSecond.InsertHTMLTemplates()
        ' Each insert must give back its own new ID, or the delete below would hit the wrong row.
        Assert.NotEqual(objFirst.ID, objSecond.ID)

        ' A new object holding only the ID does the delete, so the ID alone picks the row.
        Call New IG_HTMLTemplates With {.ID = objFirst.ID}.DeleteHTMLTemplates()

        ' With "Welcome" gone, "Renewal" is the only one of the two titles left.
        Assert.Equal("Renewal", Scalar("Select Title From HTMLTemplates Where Title In ('Welcome', 'Renewal')"))
        Assert.Equal(objSecond.ID, CInt(Scalar("Select ID From HTMLTemplates Where Title = 'Renewal'")))
    End Sub

    <Fact>
    Public Sub A_project_of_a_type_with_template_tasks_gets_them_under_its_new_id()
        Const TemplateColumns As String = "ProjectTypeID, TaskType, MustConfirm, Priority, DateDueDays, ReminderDateDays, Descr, GlobalTask, IsPublic, AssignedTo, AssignedBy, Notes, Hours, HoursProjected, Budget, Actual, MileStone, ParentTaskTemplateID, DaysDueFromParentTaskClosed, NotifyEmail"
        ' The parent template for type 9 is a milestone due 10 days out, with no parent of its
        ' own.
        Dim intParent As Integer = CInt(Scalar("Insert Into ProjectTemplate (" & TemplateColumns & ") Values (9, 'Call', 0, 1, 10, 0, 'Kick-off', 0, 0, 0, 0, '', 1, 1, 0, 0, 1, 0, 0, ''); Select SCOPE_IDENTITY()"))
        ' The child points at the parent's new template ID and is due 3 days after the parent
        ' closes.
        Scalar("Insert Into ProjectTemplate (" & TemplateColumns & ") Values (9, 'Call', 0, 1, 0, 0, 'Follow-up', 0, 0, 0, 0, '', 1, 1, 0, 0, 0, " & intParent & ", 3, '')")

        ' As frmProjectInsert's save: insert the project, read its ID from the message, create the type's tasks.
        Dim CP As New IG_Project With {.ProjectType = "Onboarding", .ProfileID = 42, .ProjectName = "Acme onboarding", .Descr = "", .NotesA = "", .NotesB = "", .NotesC = "",
            .DateDue = "5/1/2026", .DateStarted = "4/1/2026", .DateCompleted = "4/1/2026", .DateChanged = "4/1/2026", .ChangedBy = "test", .OriginalDateDue = "5/1/2026", .EstimatedStartDate = "4/1/2026",
            .PublicStatus = "", .InternalStatus = "", .Custom1 = "", .Custom2 = "", .Custom3 = "", .Custom4 = "", .Custom5 = "", .Custom6 = "", .Custom7 = "", .Custom8 = "", .Custom9 = "", .Custom10 = ""}
        Dim resultMessage As String = CP.InsertProject
        ' Takes the text after the first "ID ": a message ending "ID 15" gives "15", which CInt
        ' turns into the project's ID.
        Dim ProjectID As String = Mid(resultMessage, (InStr(resultMessage, "ID ") + 3))
        Dim tp As New IG_ProjectTemplate
        Assert.True(tp.ProjectTypeHasTemplateTasks(9))
        ' Builds type 9's tasks for profile 42 under the new project, starting on the given date.
        tp.CreateTasksForProjectType(New Date(2026, 4, 1), 9, 42, CInt(ProjectID))

        Assert.Equal("Acme onboarding", Scalar("Select ProjectName From Project Where ProjectID = " & ProjectID))
        Dim dt As DataTable = Table("Select TaskID, Descr, ParentTaskID From Tasks Where ProjectID = " & ProjectID & " Order By TaskID")
        ' Ordered by TaskID, the tasks follow the template order, with the parent first.
        Assert.Equal({"Kick-off", "Follow-up"}, dt.Rows.Cast(Of DataRow).Select(Function(r) r("Descr").ToString()).ToArray())
        ' The follow-up's ParentTaskID must be the new task's ID, not the template's ID.
        Assert.Equal(CInt(dt.Rows(0)("TaskID")), CInt(dt.Rows(1)("ParentTaskID")))
    End Sub

    <Fact>
    Public Sub The_transactions_tab_shows_the_items_of_its_end_day()
        Dim dteToday As Date = Date.Today
        ' The date is written with a fixed pattern, so the .NET culture does not change the SQL
        ' text.
        Dim intInvoiceNum As Integer = CInt(Scalar("Insert Into Invoice (ProfileID, InvoiceDate, TotalCost, AmountPaid) Values (77, '" & dteToday.ToString("yyyy-MM-dd") & "', 40, 0); Select SCOPE_IDENTITY()"))
        ' The 10:30 time puts the item after midnight on the end day, which is the case the
        ' procedure's end day must include.
        Scalar("Insert Into InvoiceLineItem (InvoiceNum, Item, Amount, ApplyDate) Values (" & intInvoiceNum & ", 'Dues', 40, '" & dteToday.ToString("yyyy-MM-dd") & " 10:30:00')")

        ' As the tab's GetProfileChildRecords calls it (its form does not build under Mono): both pickers on today.
        Dim tbl As New DataTable
        Using cn As New SqlConnection(mstr_ConnectionString)
            Using cmd As New SqlCommand("[WC_GetProfileTransactions]", cn) With {.CommandType = CommandType.StoredProcedure}
                cmd.Parameters.AddWithValue("@ProfileID", 77)
                ' Both parameters carry today's date at midnight, as two pickers set to today
                ' would pass it.
                cmd.Parameters.AddWithValue("@StartDate", dteToday)
                cmd.Parameters.AddWithValue("@EndDate", dteToday)
                Call New SqlDataAdapter(cmd).Fill(tbl)
            End Using
        End Using
        ' Exactly the one seeded item must come back, identified by its invoice number.
        Assert.Equal(1, tbl.Rows.Count)
        Assert.Equal(intInvoiceNum, CInt(tbl.Rows(0)("InvoiceNum")))
    End Sub

End Class
