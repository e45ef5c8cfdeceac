Imports System.Data.SqlClient
Imports System.IO
Imports System.Threading
Imports BelreNo
Imports Quartz
Imports Xunit

Namespace BelreNoTests

    ''' <summary>
    ''' A scheduled job's first step, WC_JobSchedulerManager.PopulateApplicationSettings: run by a Quartz scheduler with
    ''' the program's properties, the database maintenance job loads the settings of the customer its job data names from
    ''' the internal web service stand-in, which reads them from the AppManager database (the SQL Server stand-in).
    ''' </summary>
    Public Class WC_JobSchedulerSettingsTests
        Implements IClassFixture(Of SqlServerFixture), IDisposable

        ''' <summary>Signals when the scheduler has run a job, with the job's exception if it failed.</summary>
        Private Class RunListener
            Implements IJobListener
            Public ReadOnly Ran As New ManualResetEventSlim(False)
            Public Failure As JobExecutionException
            Public ReadOnly Property Name As String Implements IJobListener.Name
                Get
                    Return "WC_JobSchedulerSettingsTests"
                End Get
            End Property
            Public Function JobToBeExecuted(context As IJobExecutionContext, Optional cancellationToken As CancellationToken = Nothing) As Task Implements IJobListener.JobToBeExecuted
                Return Task.CompletedTask
            End Function
            Public Function JobExecutionVetoed(context As IJobExecutionContext, Optional cancellationToken As CancellationToken = Nothing) As Task Implements IJobListener.JobExecutionVetoed
                Return Task.CompletedTask
            End Function
            Public Function JobWasExecuted(context As IJobExecutionContext, jobException As JobExecutionException, Optional cancellationToken As CancellationToken = Nothing) As Task Implements IJobListener.JobWasExecuted
                Failure = jobException
                Ran.Set()
                Return Task.CompletedTask
            End Function
        End Class

        Private ReadOnly mobj_Service As WCInternalServiceStandIn
        Private ReadOnly mstr_EnvironmentConfig As String = Path.Combine(Path.GetTempPath(), "WCInternalService_EnvironmentConfig_" & Guid.NewGuid().ToString("N") & ".json")
        Private ReadOnly mstr_OldConnectionString As String = WC_ApplicationManager.ApplicationInstance.ConnectionString
        Private ReadOnly mstr_OldEnvironmentConfig As String = Environment.GetEnvironmentVariable("WC_ENVIRONMENT_CONFIG")
        Private ReadOnly mstr_ConnectionString As String

        Public Sub New(fixture As SqlServerFixture)
            mstr_ConnectionString = fixture.ConnectionString
            If mstr_PreparedFor <> fixture.ConnectionString Then PrepareAppManager(fixture.ConnectionString)
            mstr_PreparedFor = fixture.ConnectionString
            File.WriteAllText(mstr_EnvironmentConfig, Newtonsoft.Json.JsonConvert.SerializeObject(New With {.AppManagerDbProviderConnectionString = fixture.ConnectionString}))
            mobj_Service = New WCInternalServiceStandIn(environmentConfigFile:=mstr_EnvironmentConfig)
            ' The program finds the AppManager database (its licence map) through the same environment file.
            Environment.SetEnvironmentVariable("WC_ENVIRONMENT_CONFIG", mstr_EnvironmentConfig)
            WC_ApplicationManager.ApplicationInstance.ConnectionString = ""
            WC_ApplicationManager.ApplicationInstance.CustomerID = 0
        End Sub

        Private Shared mstr_PreparedFor As String = ""

        ''' <summary>The stand-in's database serves as the AppManager database too: its Customer and Servers rows.</summary>
        Private Shared Sub PrepareAppManager(connectionString As String)
            Dim db As New SqlConnectionStringBuilder(connectionString)
            Using cn As New SqlConnection(connectionString)
                cn.Open()
                For Each sql As String In New String() {
                    "Drop Table Customer",
                    "Create Table Customer (ID int, CustomerID int, CustomerName nvarchar(100), LicKey nvarchar(50), Inactive bit, WC_Corp_ProfileID int, WebServer1ID int, DatabaseServer nvarchar(50), InitialCatalog nvarchar(50), UserName nvarchar(50), Pass nvarchar(50))",
                    "Create Table Servers (ServerID int, ServerName nvarchar(50), Datacenter nvarchar(50), SharedFolderHTTPPath nvarchar(200))"}
                    Using cmd As New SqlCommand(sql, cn)
                        cmd.ExecuteNonQuery()
                    End Using
                Next
                Using cmd As New SqlCommand("Insert Into Customer (ID, CustomerID, CustomerName, LicKey, Inactive, WC_Corp_ProfileID, WebServer1ID, DatabaseServer, InitialCatalog, UserName, Pass) " &
                                            "Values (1, 42, 'Harbour Chamber', 'ABCDEFGHIJ0042', 0, 700, 1, @Server, @Catalog, @User, @Pass); " &
                                            "Insert Into Servers (ServerID, ServerName, Datacenter, SharedFolderHTTPPath) Values (1, 'web1', 'east', 'http://127.0.0.1/shared')", cn)
                    cmd.Parameters.AddWithValue("@Server", db.DataSource)
                    cmd.Parameters.AddWithValue("@Catalog", db.InitialCatalog)
                    cmd.Parameters.AddWithValue("@User", db.UserID)
                    cmd.Parameters.AddWithValue("@Pass", db.Password)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            mobj_Service.Dispose()
            Environment.SetEnvironmentVariable("WC_ENVIRONMENT_CONFIG", mstr_OldEnvironmentConfig)
            File.Delete(mstr_EnvironmentConfig)
            WC_ApplicationManager.ApplicationInstance.ConnectionString = mstr_OldConnectionString
        End Sub

        ''' <summary>
        ''' Runs the program's database maintenance job, with the job data that WC_JobSchedulerManager.GetJobDetail
        ''' gives for the licence key the host set, on a scheduler of the program's properties (under a name of its own).
        ''' </summary>
        Private Function RunJob(licenseKey As String) As RunListener
            Dim props = WC_Scheduler.GetSchedulerProperties()
            props("quartz.scheduler.instanceName") &= "_SettingsTest" & Guid.NewGuid().ToString("N")
            Dim scheduler As IScheduler = New Quartz.Impl.StdSchedulerFactory(props).GetScheduler().GetAwaiter().GetResult()
            Dim listener As New RunListener
            scheduler.ListenerManager.AddJobListener(listener)
            Dim objManager As New WC_JobSchedulerManager With {.LicenseKey = licenseKey}
            Dim job As IJobDetail = objManager.GetJobDetail(WC_JobSchedulerManager.WC_JobSchedulerJobType.DatabaseMaintenanceInternal, 0)
            scheduler.ScheduleJob(job, TriggerBuilder.Create().StartNow().Build()).GetAwaiter().GetResult()
            scheduler.Start().GetAwaiter().GetResult()
            Try
                Assert.True(listener.Ran.Wait(TimeSpan.FromSeconds(60)))
            Finally
                scheduler.Shutdown(True).GetAwaiter().GetResult()
            End Try
            Return listener
        End Function

        <Fact>
        Public Sub A_scheduled_job_loads_its_customers_settings_from_the_internal_web_service()
            Dim listener As RunListener = RunJob("ABCDEFGHIJ0042")

            Assert.Null(listener.Failure)
            Assert.True(WC_ApplicationManager.ApplicationInstance.RemoteApplicationSettingsLoaded)
            Assert.Equal(42, WC_ApplicationManager.ApplicationInstance.CustomerID)
            Assert.Equal("http://127.0.0.1/shared", WC_ApplicationManager.ApplicationInstance.Server1_SharedFolderHTTPPath)
            ' The job's database is the customer's, from the settings.
            Dim db As New SqlConnectionStringBuilder(mstr_ConnectionString)
            Dim loaded As New SqlConnectionStringBuilder(WC_ApplicationManager.ApplicationInstance.ConnectionString)
            Assert.Equal(db.DataSource, loaded.DataSource)
            Assert.Equal(db.InitialCatalog, loaded.InitialCatalog)
            ' Product licences come from the vendor's billing of the customer, which holds none: nothing is licensed.
            Assert.All(WC_ApplicationManager.ApplicationInstance.ProductLicenses, Sub(l) Assert.False(l.HasValidLicense))
        End Sub

        <Fact>
        Public Sub A_scheduled_job_without_a_licence_key_stops_at_the_licence_key_file()
            ' Outside a web request the manager reads no key, and no LicKey.txt stands beside the program.
            Dim listener As RunListener = RunJob("")

            Assert.NotNull(listener.Failure)
            Assert.Equal("License Key File Not Found", listener.Failure.Message)
            Assert.Equal(0, WC_ApplicationManager.ApplicationInstance.CustomerID)
        End Sub

    End Class

End Namespace
