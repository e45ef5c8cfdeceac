' Runs two Belbenix jobs end to end against the fixture's SQL Server database: the revenue
' recognition report and the community profile procedures. Each test seeds rows with raw SQL
' through Scalar. It then drives the screen or a WC_Community object, reaching private controls
' and methods by reflection and late binding, and checks the rows that result. The constructor
' points the application-wide connection string at the fixture and switches to a design-time
' license context, and Dispose puts both back around each test.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Reflection
Imports BelreNo
Imports Belbenix
Imports Xunit

''' <summary>
''' Jobs of 016 that stopped on what db/schema.sql lacked (RevenueRecognition_View, the community tables and the
''' procedure that adds a profile to the community), run through the screen's or class's own code against the
''' SQL Server stand-in.
''' </summary>
Public Class SchemaViewsJobsTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    ''' <summary>
    ''' These hold the values from before the constructor changes global state, so Dispose can
    ''' restore exactly what other test classes rely on.
    ''' </summary>
    Private ReadOnly mstr_ConnectionString As String
    Private ReadOnly mstr_OldConnectionString As String
    Private ReadOnly mobj_OldLicenseContext As LicenseContext

    Public Sub New(fixture As SqlServerFixture)
        mstr_ConnectionString = fixture.ConnectionString
        mstr_OldConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        ' The screen and WC_Community open their connections from this application-wide string, so
        ' every query they run reaches the database seeded below.
        WC_ApplicationManager.ApplicationInstance.ConnectionString = fixture.ConnectionString
        ' Design time: WC_WindowsForm's constructor then does not ask the WPF main window (none under Mono) for the session ID.
        mobj_OldLicenseContext = LicenseManager.CurrentContext
        LicenseManager.CurrentContext = New Design.DesigntimeLicenseContext()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        WC_ApplicationManager.ApplicationInstance.ConnectionString = mstr_OldConnectionString
        LicenseManager.CurrentContext = mobj_OldLicenseContext
    End Sub

    ''' <summary>
    ''' Opens a fresh connection for each call and returns the first column of the first row. For
    ''' inserts ending in SELECT SCOPE_IDENTITY(), that is the new key, which arrives as a decimal,
    ''' hence the CInt around those calls.
    ''' </summary>
    Private Function Scalar(sql As String) As Object
        Using cn As New SqlConnection(mstr_ConnectionString)
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Visual Basic compiles controls declared WithEvents to properties, so GetProperty with
    ''' NonPublic finds the designer's controls. The result is an Object for late-bound use.
    ''' </summary>
    Private Shared Function Member(frm As Object, name As String) As Object
        Return frm.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(frm, Nothing)
    End Function

    <Fact>
    Public Sub The_revenue_recognition_report_spreads_a_deferred_line_and_its_adjustment_over_the_months()
        ' With DeferredRevenue on and PercentNotToDefer 10, the 1200 line recognizes 120 at once
        ' and spreads the other 1080 over its twelve-month service period, 90 a month.
        Dim intItem As Integer = CInt(Scalar("Insert Into RevenueItems (ItemName, DeferredRevenue, PercentNotToDefer) Values ('Annual dues', 1, 10); Select SCOPE_IDENTITY()"))
        Dim intProfile As Integer = CInt(Scalar("Insert Into Profile (OrgInd, ReportName, ASF, Member, Inactive) Values (1, 'Acme', 'ACME', 1, 0); Select SCOPE_IDENTITY()"))
        Dim intInvoice As Integer = CInt(Scalar("Insert Into Invoice (ProfileID, InvoiceDate) Values (" & intProfile & ", '2026-01-01'); Select SCOPE_IDENTITY()"))
        Dim intLine As Integer = CInt(Scalar("Insert Into InvoiceLineItem (InvoiceNum, ItemNum, Amount, ApplyDate, ServicePeriod_StartPeriod, ServicePeriod_EndPeriod, Posted) " &
                                             "Values (" & intInvoice & ", " & intItem & ", 1200, '2026-01-01', '2026-01-01', '2026-12-31', 1); Select SCOPE_IDENTITY()"))
        Scalar("Insert Into Adjustments (AdjustmentAmount, InvoiceLineItemID, applydate, Posted) Values (-120, " & intLine & ", '2026-02-01', 1)")

        Using frm As IDisposable = CType(Activator.CreateInstance(GetType(dsInvoice).Assembly.GetType("Belbenix.frmRevenueRecognition")), IDisposable)
            CallByName(Member(frm, "chkSelectAll"), "Checked", CallType.Let, True)
            CallByName(Member(frm, "txtInvoiceNumbers"), "Text", CallType.Let, intInvoice.ToString())
            ' Before GetData, the selection boxes are set as a user would set them: everything
            ' checked and the seeded invoice number typed. The dates passed span January to March
            ' 2026, the months whose columns are read below.
            frm.GetType().GetMethod("GetData", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, New Object() {#3/31/2026#, #1/1/2026#, #3/31/2026#})

            Dim dt As DataTable = CType(CallByName(Member(frm, "dgRevenue"), "DataSource", CallType.Get), DataTable)
            Dim rowLine As DataRow = dt.Select("TranType = 'Invoice'").Single()
            ' 10 % is recognized at once, the rest over the twelve months: 120 + 90 in January, 90 a month after.
            Assert.Equal({210.0, 90.0, 90.0}, {rowLine("Jan 2026"), rowLine("Feb 2026"), rowLine("Mar 2026")}.Select(Function(v) CDbl(v)).ToArray())
            ' By March 31 the line has recognized 210 + 90 + 90 = 390, which leaves 1200 - 390 =
            ' 810.
            Assert.Equal(390.0, CDbl(rowLine("RecognizedAmount")))
            Assert.Equal(810.0, CDbl(rowLine("UnrecognizedAmount")))
            Assert.Equal("Acme", rowLine("Profile_View_Profile_ReportName"))
            Dim rowAdjustment As DataRow = dt.Select("TranType = 'Adjustment'").Single()
            Assert.Equal(intLine, CInt(rowAdjustment("InvoiceLineItem_LineItemID")))
            ' The -120 adjustment is split the same way: -12 at once plus -108 / 12 = -9 a month,
            ' giving -21 in January.
            Assert.Equal(-21.0, CDbl(rowAdjustment("Jan 2026")))
        End Using
    End Sub

    <Fact>
    Public Sub A_profile_joins_the_community_and_a_community_user_linked_to_a_profile_brings_its_groups_codes()
        Dim intProfile As Integer = CInt(Scalar("Insert Into Profile (OrgInd, FirstName, LastName, ReportName, Email, Password, Zip, Member, Inactive) Values (0, 'Ada', 'Byron', 'Byron, Ada', 'ada@example.org', 'pw', '20500', 1, 0); Select SCOPE_IDENTITY()"))
        Dim objCommunity As New WC_Community
        ' The profile should get a Community_UserMaster row that points back through WC_ProfileID
        ' and carries its email. It should also get a Community_UserProfile row whose Username is
        ' the ReportName, joined through UserMaster.ProfileID = UserProfile.UserID.
        objCommunity.AddProfileToCommunity(intProfile)
        Assert.Equal("Byron, Ada", Scalar("Select Community_UserProfile.Username From Community_UserMaster Inner Join Community_UserProfile On Community_UserMaster.ProfileID = Community_UserProfile.UserID Where Community_UserMaster.WC_ProfileID = " & intProfile))
        Assert.Equal("ada@example.org", Scalar("Select EmailID From Community_UserMaster Where WC_ProfileID = " & intProfile))

        ' A user who joined on the site, in a group whose members get an affiliation code, is linked to a new profile.
        Dim intUser As Integer = CInt(Scalar("Insert Into Community_UserMaster (EmailID) Values ('grace@example.org'); Select SCOPE_IDENTITY()"))
        Scalar("Insert Into Community_GroupAffCode (GroupID, AffCode) Values (7, 'NAVY')")
        Scalar("Insert Into Community_GroupMember (GroupID, UserProfileID) Values (7, " & intUser & ")")
        Dim intNewProfile As Integer = CInt(Scalar("Insert Into Profile (OrgInd, ReportName, Member, Inactive) Values (0, 'Hopper, Grace', 0, 0); Select SCOPE_IDENTITY()"))
        ' Linking is expected to set the user's WC_ProfileID to the new profile and to copy the
        ' affiliation codes of the user's groups into AffPro.
        objCommunity.AssignCommunityUserProfileID(intUser, intNewProfile)
        Assert.Equal(intNewProfile, CInt(Scalar("Select WC_ProfileID From Community_UserMaster Where ProfileID = " & intUser)))
        Assert.Equal("NAVY", Scalar("Select AffCode From AffPro Where ProfileID = " & intNewProfile).ToString().Trim())
    End Sub

End Class
