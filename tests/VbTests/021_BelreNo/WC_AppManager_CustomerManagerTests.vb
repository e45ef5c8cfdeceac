' Checks the customer lookups of WC_AppManager_CustomerManager against tables this class builds in
' the fixture's database. The constructor replaces the Customer and ServerConfig tables, adds a
' Servers table, and loads two customers on server 1: 42, which is active, and 7, which is
' inactive. It then writes a temporary environment file whose AppManagerDbProviderConnectionString
' points the manager at that database through WC_ENVIRONMENT_CONFIG. Each test creates its own
' manager and asserts on what it returns, so every test relies on the constructor having run
' first.
Imports System.Data.SqlClient
Imports System.IO
Imports BelreNo
Imports Xunit

Namespace BelreNoTests

    ''' <summary>
    ''' The AppManager database lookups of WC_AppManager_CustomerManager (Customer, Servers and
    ''' ServerConfig tables), against the SQL Server stand-in. The manager finds that database
    ''' through the environment configuration file that WC_ENVIRONMENT_CONFIG names.
    ''' </summary>
    Public Class WC_AppManager_CustomerManagerTests
        Implements IClassFixture(Of SqlServerFixture)

        ''' <summary>
        ''' These fields are shared because xUnit builds a new test object for each test. The lock
        ''' and the remembered connection string make the table setup and the environment file
        ''' happen once per fixture database.
        ''' </summary>
        Private Shared ReadOnly mobj_Lock As New Object
        Private Shared mstr_PreparedFor As String = ""

        Public Sub New(fixture As SqlServerFixture)
            SyncLock mobj_Lock
                ' Servers is created without being dropped first, so a second run on the same
                ' database would fail at its Create Table; the early return keeps the setup from
                ' running again.
                If mstr_PreparedFor = fixture.ConnectionString Then Return
                Using cn As New SqlConnection(fixture.ConnectionString)
                    cn.Open()
                    ' The stand-in's schema holds thin Customer and ServerConfig tables of the program's database;
                    ' this fixture's own database gets the AppManager tables instead.
                    For Each sql As String In New String() {
                        "Drop Table Customer",
                        "Drop Table ServerConfig",
                        "Create Table Customer (ID int, CustomerID int, CustomerName nvarchar(100), LicKey nvarchar(50), Inactive bit, WC_Corp_ProfileID int, WebServer1ID int, DatabaseServer nvarchar(50), InitialCatalog nvarchar(50), UserName nvarchar(50), Pass nvarchar(50))",
                        "Create Table Servers (ServerID int, ServerName nvarchar(50), Datacenter nvarchar(50))",
                        "Create Table ServerConfig (ServerID int, ConfigName nvarchar(50), ConfigValue nvarchar(200))",
                        "Insert Into Customer (ID, CustomerID, CustomerName, LicKey, Inactive, WC_Corp_ProfileID, WebServer1ID, DatabaseServer, InitialCatalog, UserName, Pass) Values (1, 42, 'Harbour Chamber', 'ABCDEFGHIJ0042', 0, 700, 1, 'db42', 'Club42', 'sa', 'pw')",
                        "Insert Into Customer (ID, CustomerID, CustomerName, LicKey, Inactive, WC_Corp_ProfileID, WebServer1ID, DatabaseServer, InitialCatalog, UserName, Pass) Values (2, 7, 'Valley Builders', 'ABCDEFGHIJ0007', 1, 701, 1, 'db7', 'Club7', 'sa', 'pw')",
                        "Insert Into Servers (ServerID, ServerName, Datacenter) Values (1, 'web1', 'east')",
                        "Insert Into ServerConfig (ServerID, ConfigName, ConfigValue) Values (1, 'AtlasBackOfficeSpaUrl', 'https://backoffice.example/')"}
                        Using cmd As New SqlCommand(sql, cn)
                            cmd.ExecuteNonQuery()
                        End Using
                    Next
                End Using
                ' A GUID in the file name keeps repeated or concurrent runs from sharing one
                ' config file.
                Dim strConfigFile As String = Path.Combine(Path.GetTempPath(), "BelreNoTests_EnvironmentConfig_" & Guid.NewGuid().ToString("N") & ".json")
                File.WriteAllText(strConfigFile, Newtonsoft.Json.JsonConvert.SerializeObject(New With {.AppManagerDbProviderConnectionString = fixture.ConnectionString}))
                ' This sets the variable for the whole process, so any later code that reads
                ' WC_ENVIRONMENT_CONFIG also sees this database.
                Environment.SetEnvironmentVariable("WC_ENVIRONMENT_CONFIG", strConfigFile)
                ' The connection string is recorded only after the setup succeeds, so a failure
                ' part way through lets the next construction try again.
                mstr_PreparedFor = fixture.ConnectionString
            End SyncLock
        End Sub

        <Fact>
        Public Sub Start_up_finds_the_customer_by_its_licence_key()
            Dim objCustomer = New WC_AppManager_CustomerManager().GetCustomerByLicKey("ABCDEFGHIJ0042")
            Assert.Equal(42, objCustomer.CustomerID)
            Assert.Equal("Harbour Chamber", objCustomer.CustomerName)
            ' The expected string is built from row 42's DatabaseServer, InitialCatalog, Pass and
            ' UserName columns, in that key order.
            Assert.Equal("data source=db42;initial catalog=Club42;password=pw;user id=sa", objCustomer.ConnectionString)
        End Sub

        <Fact>
        Public Sub A_licence_key_without_a_number_after_its_tenth_character_finds_no_customer()
            ' A key of exactly ten characters must return a customer object with CustomerID 0, not
            ' Nothing and not an exception.
            Assert.Equal(0, New WC_AppManager_CustomerManager().GetCustomerByLicKey("ABCDEFGHIJ").CustomerID)
        End Sub

        <Fact>
        Public Sub Customers_by_id_come_in_the_order_asked_and_unknown_ids_are_left_out()
            ' ID 999 has no Customer row, so the result is 7 and then 42. That follows the order
            ' of the requested list, not the table, which holds 42 first.
            Dim lst = New WC_AppManager_CustomerManager().GetCustomerListByCustomerID(New List(Of Integer) From {7, 999, 42})
            Assert.Equal(New Integer() {7, 42}, lst.Select(Function(c) c.CustomerID).ToArray())
        End Sub

        <Fact>
        Public Sub Corp_profile_gives_the_customer_and_its_connection_string()
            Dim objManager As New WC_AppManager_CustomerManager()
            Assert.Equal(7, objManager.GetCustomerByCorpProfileID(701).CustomerID)
            ' Corp profile 700 belongs to customer 42, so its connection string matches the one
            ' from the licence key test.
            Assert.Equal("data source=db42;initial catalog=Club42;password=pw;user id=sa", objManager.GetCustomerConnectionStringByCorpProfileID(700, False))
        End Sub

        <Fact>
        Public Sub Server_values_come_from_the_servers_row_and_its_config_and_are_empty_when_missing()
            Dim objManager As New WC_AppManager_CustomerManager()
            Assert.Equal("east", objManager.GetCustomerServerFieldValue(1, "Datacenter"))
            Assert.Equal("https://backoffice.example/", objManager.GetCustomerServerConfigValue(1, "AtlasBackOfficeSpaUrl"))
            ' InternalApiUrl has no ServerConfig row for server 1, and server 2 has no Servers
            ' row. Both lookups are expected to return an empty string, not Nothing.
            Assert.Equal("", objManager.GetCustomerServerConfigValue(1, "InternalApiUrl"))
            Assert.Equal("", objManager.GetCustomerServerFieldValue(2, "Datacenter"))
        End Sub

        <Fact>
        Public Sub Inactive_customers_are_not_in_the_active_list()
            ' Customer 7 is stored with Inactive = 1, which leaves only 42.
            Dim lst = New WC_AppManager_CustomerManager().GetActiveCustomerList()
            Assert.Equal(New Integer() {42}, lst.Select(Function(c) c.CustomerID).ToArray())
        End Sub

    End Class

End Namespace
