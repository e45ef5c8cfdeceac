Imports System.Data.SqlClient
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports WC_Comm
Imports Xunit

''' <summary>
''' Starts the SQL Server stand-in (stubs/SqlServer, run with dotnet) on a free port with db/schema.sql,
''' and gives the connection string that points the program at it.
''' </summary>
Public Class SqlServerFixture
    Implements IDisposable

    Private mobj_Process As Process
    Private mstr_DbFile As String
    Public ReadOnly ConnectionString As String

    Public Sub New()
        Dim root As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(root, "Association.slnx"))
            root = Path.GetDirectoryName(root.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Dim dll As String = (From f In Directory.GetFiles(Path.Combine(root, "stubs", "SqlServer", "bin"), "SqlServer.dll", SearchOption.AllDirectories)
                             Order By File.GetLastWriteTimeUtc(f) Descending).First()
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        mstr_DbFile = Path.Combine(Path.GetTempPath(), "sqlserver-test-" & port & ".db")
        Dim info As New ProcessStartInfo("dotnet", """" & dll & """ " & port & " """ & Path.Combine(root, "db", "schema.sql") & """ """ & mstr_DbFile & """")
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        mobj_Process = Process.Start(info)
        Dim line As String = mobj_Process.StandardOutput.ReadLine()
        If line <> "ready" Then Throw New Exception("The SQL Server stand-in did not start: " & line)
        ConnectionString = "Data Source=127.0.0.1," & port & ";Initial Catalog=Association;User ID=sa;Password=standin"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        SqlConnection.ClearAllPools()
        If Not mobj_Process.HasExited Then mobj_Process.Kill()
        mobj_Process.WaitForExit(5000)
        For Each f In New String() {mstr_DbFile, mstr_DbFile & "-wal", mstr_DbFile & "-shm"}
            If File.Exists(f) Then File.Delete(f)
        Next
    End Sub
End Class

Public Class SqlServerTests
    Implements IClassFixture(Of SqlServerFixture)

    Private ReadOnly mstr_ConnectionString As String

    Public Sub New(fixture As SqlServerFixture)
        mstr_ConnectionString = fixture.ConnectionString
    End Sub

    Private Function InsertWebContent(da As WC_Data, title As String, Optional tran As SqlTransaction = Nothing) As Integer
        da.AddParameterToSQLCommand("@Title", SqlDbType.NVarChar)
        da.AddParameterToSQLCommand("@HTML", SqlDbType.NText)
        da.AddParameterToSQLCommand("@File", SqlDbType.Image)
        da.AddParameterToSQLCommand("@Approved", SqlDbType.Bit)
        da.AddParameterToSQLCommand("@Expires", SqlDbType.DateTime)
        da.AddParameterToSQLCommand("@ProfileID", SqlDbType.Int)
        da.SetSQLCommandParameterValue("@Title", title)
        da.SetSQLCommandParameterValue("@HTML", "<p>" & title & "</p>")
        da.SetSQLCommandParameterValue("@File", New Byte() {1, 2, 3, 250})
        da.SetSQLCommandParameterValue("@Approved", True)
        da.SetSQLCommandParameterValue("@Expires", New Date(2031, 2, 3, 4, 5, 6))
        da.SetSQLCommandParameterValue("@ProfileID", 42)
        Dim sql As String = "Insert Into WebContent(ContentTitle, HTML, ContentFile, Approved, DateExpires, ProfileID) VALUES(@Title, @HTML, @File, @Approved, @Expires, @ProfileID)"
        If tran Is Nothing Then Return da.ExecuteInsertCommand(sql)
        Return da.ExecuteInsertCommand(sql, da.Connection, tran)
    End Function

    <Fact>
    Public Sub ReadsTypedRowsOfEachColumnType()
        Dim da As New WC_Data(mstr_ConnectionString)
        Dim id As Integer = InsertWebContent(da, "Typed row")
        da.Dispose()
        da = New WC_Data(mstr_ConnectionString)
        da.ExecuteUpdateCommand("Insert Into Users (UserName, Rate) VALUES ('typed', 12.3456)")
        da.ExecuteUpdateCommand("Insert Into EventList (EventName, PriceMember) VALUES ('typed', 25)")
        da.ExecuteUpdateCommand("Insert Into Coupon (Title, Price) VALUES (N'typed', 9.75)")

        Dim dt As New DataTable
        da.GetDataAdapter("Select ContentID, ContentTitle, HTML, ContentFile, Approved, DateExpires, ProfileID From WebContent Where ContentID = " & id).Fill(dt)
        Dim row As DataRow = dt.Rows(0)
        Assert.Equal(id, row("ContentID"))
        Assert.Equal("Typed row", row("ContentTitle"))
        Assert.Equal("<p>Typed row</p>", row("HTML"))
        Assert.Equal(New Byte() {1, 2, 3, 250}, CType(row("ContentFile"), Byte()))
        Assert.Equal(True, row("Approved"))
        Assert.Equal(New Date(2031, 2, 3, 4, 5, 6), row("DateExpires"))
        Assert.Equal(42, row("ProfileID"))

        Dim rd As SqlDataReader = da.OpenDataReader("Select U.Rate, E.PriceMember, C.Price From Users U, EventList E, Coupon C Where U.UserName = 'typed' And E.EventName = 'typed' And C.Title Like 'typed'")
        Assert.True(rd.Read())
        Assert.Equal(12.3456D, rd.GetDecimal(0))
        Assert.Equal(25D, rd.GetDecimal(1))
        Assert.Equal(9.75, rd.GetDouble(2))
        da.CloseDataReader()
        Assert.Equal(1, da.ExecuteScalarCommand("Select Count(*) From WebContent Where ContentTitle = 'TYPED ROW' And IsNull(MenuText, '') = ''", WC_Data.ExpectedType.NumberType))
        da.Dispose()
    End Sub

    <Fact>
    Public Sub InsertWithParametersGivesIdentity()
        Dim da As New WC_Data(mstr_ConnectionString)
        Dim first As Integer = InsertWebContent(da, "First")
        Assert.True(first > 0)
        da.Dispose()
        da = New WC_Data(mstr_ConnectionString)
        da.ValidateSQLExpression = False
        da.AddParameterToSQLCommand("@Title", SqlDbType.NVarChar)
        da.SetSQLCommandParameterValue("@Title", "Second")
        Dim second As Object = da.ExecuteScalarCommand("Insert Into WebContent(ContentTitle) VALUES(@Title) SELECT SCOPE_IDENTITY()", WC_Data.ExpectedType.NumberType)
        Assert.True(CInt(second) > first)
        Assert.Equal("Second", da.ExecuteScalarCommand("Select ContentTitle From WebContent Where ContentID = " & CInt(second), WC_Data.ExpectedType.StringType))
        da.Dispose()
    End Sub

    <Fact>
    Public Sub RolledBackTransactionLeavesNoRow()
        Dim da As New WC_Data(mstr_ConnectionString)
        da.BeginTransaction()
        Dim id As Integer = InsertWebContent(da, "Rolled back", da.Transaction)
        Assert.Equal(1, da.ExecuteScalarCommand("Select Count(*) From WebContent Where ContentID = " & id, WC_Data.ExpectedType.NumberType, da.Connection, da.Transaction))
        WC_Data.RollBackTransaction(da.Transaction, New Exception("test"))
        da.Connection.Close()
        da.Dispose()
        da = New WC_Data(mstr_ConnectionString)
        Assert.Equal(0, da.ExecuteScalarCommand("Select Count(*) From WebContent Where ContentTitle = 'Rolled back'", WC_Data.ExpectedType.NumberType))
        da.Dispose()
    End Sub

    <Fact>
    Public Sub BadStatementGivesSqlError()
        Dim da As New WC_Data(mstr_ConnectionString)
        Dim ex As SqlException = Assert.Throws(Of SqlException)(Sub() da.ExecuteUpdateCommand("Update NoSuchTable Set ChangedBy = 'x'"))
        Assert.Equal(208, ex.Number)
        Assert.Equal(ConnectionState.Closed, da.Connection.State)
        da.Dispose()
    End Sub

    <Fact>
    Public Sub TsqlFormsOfTheProgramRun()
        Dim da As New WC_Data(mstr_ConnectionString)
        da.ExecuteUpdateCommand("CREATE PROCEDURE TestDouble @N int, @Label nvarchar(20) = 'n' AS SELECT @Label + ':' + CAST(@N * 2 AS nvarchar(10)) AS Doubled")
        ' positional arguments, SELECT Alias = expression, "> =" with a blank
        Assert.Equal("n:42", da.ExecuteScalarCommand("Execute TestDouble 21", WC_Data.ExpectedType.StringType))
        Assert.Equal(7, da.ExecuteScalarCommand("SELECT Seven = 3 + 4 WHERE 2 > = 1", WC_Data.ExpectedType.NumberType))
        da.Dispose()
    End Sub

    <Fact>
    Public Sub ValueThatDoesNotFitItsColumnGivesSqlErrorAndConnectionStaysUsable()
        Using cn As New SqlConnection(mstr_ConnectionString)
            cn.Open()
            Dim cmd As New SqlCommand("CREATE TABLE NotFitting (N int) INSERT INTO NotFitting VALUES ('abc')", cn)
            cmd.ExecuteNonQuery()
            cmd.CommandText = "SELECT N FROM NotFitting"
            Dim ex As SqlException = Assert.Throws(Of SqlException)(Sub() cmd.ExecuteScalar())
            Assert.Contains("Conversion failed", ex.Message)
            cmd.CommandText = "SELECT 5"
            Assert.Equal(5, cmd.ExecuteScalar())
        End Using
    End Sub
End Class
