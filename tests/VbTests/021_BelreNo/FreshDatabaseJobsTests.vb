Imports System.Data.SqlClient
Imports BelreNo
Imports Quartz
Imports WelviNo
Imports Xunit

''' <summary>
''' Jobs of the business layer on a fresh database (db/schema.sql with its seed rows, nothing
''' changed): the settings row that every posting and invoice save reads, and the config settings
''' that the job scheduler reads as Boolean.
''' </summary>
Public Class FreshDatabaseJobsTests
    Implements IClassFixture(Of SqlServerFixture), IDisposable

    Private ReadOnly mstr_ConnectionString As String
    Private ReadOnly mstr_OldConnectionString As String

    Public Sub New(fixture As SqlServerFixture)
        mstr_ConnectionString = fixture.ConnectionString
        mstr_OldConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        WC_ApplicationManager.ApplicationInstance.ConnectionString = fixture.ConnectionString
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        WC_ApplicationManager.ApplicationInstance.ConnectionString = mstr_OldConnectionString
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

    ''' <summary>
    ''' A new invoice with two line items, saved as frmInvoicesMain's save does: WC_InvoiceManager.Insert
    ''' (its validation and audit read the settings row), WC_InvoiceLineItemManager.Save and the total,
    ''' in one transaction.
    ''' </summary>
    <Fact>
    Public Sub AnInvoiceAndItsLineItemsAreSavedInOneTransaction()
        Dim settings = WC_SystemSettingsManager.GetSystemSettings()
        Assert.False(settings.ZIP_EnableLookup)
        Assert.False(settings.ARBEnabled)

        ' The user who is signed in (the audit of the insert goes through the gateway in that user's name).
        Scalar("INSERT INTO Users (UserName, Inactive) VALUES ('clerk', 0)", 0)
        Dim invoiceNum As Integer
        Using cn As New SqlConnection(mstr_ConnectionString)
            cn.Open()
            Dim tran As SqlTransaction = cn.BeginTransaction(IsolationLevel.ReadUncommitted)
            Dim invM As New WC_InvoiceManager("")
            Dim invoice As New TeltaTia.WC_Invoice()
            invoice.ProfileID = 12
            invoice.BillToName = "Harbor Supply"
            invoice.InvoiceDate = #3/2/2026#
            invoice.DateDue = #4/1/2026#
            invM.Insert(invoice, cn, tran)
            Assert.True(invoice.InvoiceNum > 0)

            Dim items As New List(Of WC_InvoiceLineItem)
            For Each amount As Double In {120.0, 30.5}
                items.Add(New WC_InvoiceLineItem With {.InvoiceNum = invoice.InvoiceNum, .Item = "Dues", .Quantity = 1, .UnitPrice = amount, .Amount = amount,
                                                       .ApplyDate = #3/2/2026#, .ServicePeriod_StartPeriod = #3/1/2026#, .ServicePeriod_EndPeriod = #3/31/2026#})
            Next
            Dim ilM As New WC_InvoiceLineItemManager
            ilM.Save(items, cn, tran)
            invM.UpdateTotalCost(invoice.InvoiceNum, cn, tran)
            tran.Commit()
            invoiceNum = invoice.InvoiceNum
        End Using

        Assert.Equal(2, CInt(Scalar("SELECT COUNT(*) FROM InvoiceLineItem WHERE InvoiceNum = @ID", invoiceNum)))
        Assert.Equal(150.5, CDbl(Scalar("SELECT TotalCost FROM Invoice WHERE InvoiceNum = @ID", invoiceNum)), 2)
        Assert.Equal("Harbor Supply", CStr(Scalar("SELECT BillToName FROM Invoice WHERE InvoiceNum = @ID", invoiceNum)))
    End Sub

    ''' <summary>
    ''' The scheduler's load reads CVENT_IsActive as Boolean between its defined jobs: with the
    ''' seeded value the load goes on past it to the jobs that follow (ARB synchronization,
    ''' benefit renewal), and the CVENT job is left out while CVENT is off.
    ''' </summary>
    <Fact>
    Public Sub TheSchedulerLoadsTheJobsThatFollowTheCventSwitch()
        Dim configManager As New WC_ConfigSettingManager
        Assert.Equal(False, CBool(configManager.GetConfigSettingValue(WC_ConfigSetting.SettingGroupEnum.CVENTSettings, WC_ConfigSetting.CVENTSettings.CVENT_IsActive)))

        ' Another test may have shut the shared scheduler down; the program starts a new one then.
        If WC_Scheduler.GetScheduler() Is Nothing OrElse WC_Scheduler.GetScheduler().IsShutdown Then WC_Scheduler.InitializeScheduler()
        Dim manager As New WC_JobSchedulerManager
        Try
            manager.LoadJobSchedulerJobs()
            Dim names As List(Of String) = manager.GetScheduledJobs().Select(Function(k) k.Name).ToList()
            Assert.Contains(manager.GetWC_JobSchedulerJobTypeKeyName(WC_JobSchedulerManager.WC_JobSchedulerJobType.ArbSynchronization, 0), names)
            Assert.Contains(manager.GetWC_JobSchedulerJobTypeKeyName(WC_JobSchedulerManager.WC_JobSchedulerJobType.ProfileBenefitRenewal, 0), names)
            Assert.DoesNotContain(manager.GetWC_JobSchedulerJobTypeKeyName(WC_JobSchedulerManager.WC_JobSchedulerJobType.CVENTIntegration, 0), names)
        Finally
            manager.DeleteAllJobs()
        End Try
    End Sub

End Class
