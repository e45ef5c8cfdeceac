' Tests Belbenix_Conversion, the loader the Excel import feeds: one load into the test database
' and three refusals. Each refusal is recognised by its own message, while opening NoServer would
' fail with a connection error instead. So each assertion on a message also shows that the check
' ran before any connection was tried.
Imports System.Data.SqlClient
Imports PelleTro
Imports Xunit

' The loading end of the Excel import (013's WC_ExcelImportViewModel runs WC_CommonConversion_SelvaTix_Excel,
' which hands its typed tables to Belbenix_Conversion): the checks made before the database is touched, and a
' load into the SQL Server stand-in.
Public Class ExcelImportLoadTests
    Implements IClassFixture(Of SqlServerFixture)

    ''' <summary>
    ''' The fixture's database, used only by the listing category load.
    ''' </summary>
    Private ReadOnly mstr_ConnectionString As String
    ' Names no server: the checks below must throw before anything opens it.
    Private Const NoServer As String = "Data Source=nowhere.invalid;Initial Catalog=none;Connect Timeout=1"

    Public Sub New(fixture As SqlServerFixture)
        mstr_ConnectionString = fixture.ConnectionString
    End Sub

    <Fact>
    Public Sub ListingCategoriesReplaceTheTableWithTheirOwnIDs()
        ' A category with ID 7 is put in first; its absence afterwards shows the load replaces the
        ' table's rows rather than adding to them.
        Using cn As New SqlConnection(mstr_ConnectionString)
            cn.Open()
            Dim cmd As New SqlCommand("INSERT INTO ListingCategory (CategoryID, Category) VALUES (@ID, @Category)", cn)
            cmd.Parameters.AddWithValue("@ID", 7)
            cmd.Parameters.AddWithValue("@Category", "Old")
            cmd.ExecuteNonQuery()
        End Using
        ' Built as the import builds them: a name, "wc conversion" and the next ID.
        Dim categories As New dsListingCategory.ListingCategoryDataTable
        ' IDs 41 and 42 are set on the rows, and the load keeps them as given.
        For Each pair In {Tuple.Create(41, "Bakeries"), Tuple.Create(42, "Florists")}
            Dim row As dsListingCategory.ListingCategoryRow = categories.NewListingCategoryRow()
            row.Category = pair.Item2
            row.ChangedBy = "wc conversion"
            row.CategoryID = pair.Item1
            categories.Rows.Add(row)
        Next

        Dim gateway As New Belbenix_Conversion(mstr_ConnectionString)
        gateway.PopulateListingCategoryTable(categories, True, True, False, Nothing)

        Dim found As New List(Of String)
        Using cn As New SqlConnection(mstr_ConnectionString)
            cn.Open()
            ' Ordered by CategoryID so the list compares in order; row 7 must be gone and only the
            ' two loaded rows remain.
            Using rd As SqlDataReader = New SqlCommand("SELECT CategoryID, Category, ChangedBy FROM ListingCategory ORDER BY CategoryID", cn).ExecuteReader()
                Do While rd.Read()
                    found.Add(rd.GetInt32(0) & " " & rd.GetString(1) & " " & rd.GetString(2))
                Loop
            End Using
        End Using
        Assert.Equal(New List(Of String) From {"41 Bakeries wc conversion", "42 Florists wc conversion"}, found)
    End Sub

    <Fact>
    Public Sub ProfileLoadRejectsIdsBelowOneBeforeTouchingTheDatabase()
        Dim gateway As New Belbenix_Conversion(NoServer)
        Dim profiles As New dsProfile.ProfileDataTable
        Dim good As dsProfile.ProfileRow = profiles.NewProfileRow()
        ' One valid ID (2500) and one of 0 in the same table, so the 0 alone triggers the refusal.
        good.ProfileId = 2500
        good.OrgName = "Acme"
        profiles.AddProfileRow(good)
        Dim bad As dsProfile.ProfileRow = profiles.NewProfileRow()
        bad.ProfileId = 0
        profiles.AddProfileRow(bad)

        Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Sub() gateway.PopulateProfileTable(profiles, False, True))

        Assert.Contains("ProfileID must be greater than 0", ex.Message)
        ' Report names are filled only once every ID has passed.
        Assert.Equal("", good.ReportName)
    End Sub

    <Fact>
    Public Sub BillingLoadRejectsAnAnchorDayPast28BeforeTouchingTheDatabase()
        Dim gateway As New Belbenix_Conversion(NoServer)
        Dim billings As New dsBilling.BillingDataTable
        ' 15 lies inside 1 to 28 and 29 does not, so one row out of range is enough to stop the
        ' whole load.
        For Each anchorDay In {15, 29}
            Dim billing As dsBilling.BillingRow = billings.NewBillingRow()
            billing.BillingCycle = "Every 3 Months"
            billing.AnchorMonth = 3
            billing.AnchorDay = anchorDay
            billings.Rows.Add(billing)
        Next

        Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Sub() gateway.PopulateBillingTable(billings, False, False))

        Assert.Contains("AnchorDay must be between 1 and 28.", ex.Message)
    End Sub

    <Fact>
    Public Sub GenericLoadRefusesTablesThatHaveTheirOwnMethod()
        Dim gateway As New Belbenix_Conversion(NoServer)

        ' The name is passed with spaces around it, and the message shows it as "profile", so the
        ' name is matched after trimming.
        Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Sub() gateway.PopulateTable(" profile ", New DataTable, Nothing, False, False))

        Assert.Contains("Use the Populate profile Table method", ex.Message)
    End Sub

End Class
