' Scheduled job that first launches the billing console executable with an ARB argument and the
' application's connection string. It then asks WC_ArbRecoveryManager for ARB transactions missing
' locally and saves them. All work is skipped when the job data map's IsRunning flag is set, and
' application settings are loaded before either step because the console path and connection
' string come from application objects. Each step has its own Try, so a console failure does not
' stop the recovery step.
Imports System.Data.SqlClient
Imports Quartz
Imports WelviNo
Imports System.Text

<DisallowConcurrentExecution>
<PersistJobDataAfterExecution>
Public Class WC_JobjSchedulerJob_ArbSynchronization
    Implements IJob

#Region "Private Methods"

    Private Function IJob_Execute(context As Quartz.IJobExecutionContext) As Task Implements Quartz.IJob.Execute
        Execute(context)
        Return Task.CompletedTask
    End Function

    Public Sub Execute(ByVal context As Quartz.IJobExecutionContext)
        Try

            '----------------------------------------------------------------
            ' Will check all enabled WC_ARbTransaction dat from Authorize.net and
            ' see if we are missing any.  If we are missing any we will create record in db.
            '----------------------------------------------------------------
            ' 5/30/2013 - Created

            LogSchedulerAction("Executing ARB Synchonization", WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)

            Dim runJob As Boolean = True
            If context IsNot Nothing AndAlso
                context.JobDetail.JobDataMap("IsRunning") IsNot Nothing AndAlso
                CBool(context.JobDetail.JobDataMap("IsRunning")) = True Then
                runJob = False
            End If

            If runJob = True Then

                ' Load Application Settings
                PopulateApplicationSettings(context)

                Try
                    ' Call Console App that can be setup as Windows serivece to run it once a hour
                    ' if we are not using azure hosting
                    CallArbBillingConsole(context)
                Catch ex As Exception
                    LogSchedulerAction("Error calling ARB console " & ex.Message, WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)
                End Try

                Try
                    ' setup sbLogging for errors.
                    Dim sbError As New StringBuilder()

                    ' Syncronize ARB Transactions
                    Dim recoveryManager As WC_ArbRecoveryManager = New WC_ArbRecoveryManager
                    ' Both arguments are passed as Nothing, and the returned list goes straight to
                    ' SaveArbTransactions.
                    Dim missingArbTransactions As List(Of WC_ArbTransaction) = recoveryManager.GetMissingArbTransactions(Nothing, Nothing)

                    recoveryManager.SaveArbTransactions(missingArbTransactions)

                Catch ex As Exception
                    ' Errors whose message contains the code E00011 are not logged at all. Any
                    ' other error is logged at Info level, and the job still completes normally.
                    If ex.Message.Contains("E00011") = False Then
                        LogSchedulerAction("Error synchronizing ARB Transactions " & ex.Message, WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)
                    End If
                End Try



            Else
                ' Job is already running.  Do nothing.
                LogSchedulerAction("Job is already running", WC_JobScheduler_LogType.Info, Nothing)
            End If

        Catch ex As Exception
            LogSchedulerAction("Error ." & vbCrLf & ex.GetBaseException.ToString(), WC_JobScheduler_LogType.Error, Nothing)
            Throw New JobExecutionException(ex.Message)
        End Try

    End Sub

    Private Sub CallArbBillingConsole(ByVal context As Quartz.IJobExecutionContext)
        Dim quote = """"
        Dim connStr = WC_ApplicationManager.ApplicationInstance.ConnectionString
        ' Builds five quoted arguments for the console: three empty ones, then ARB, then the
        ' connection string. For a connection string X the argument line is "" "" "" "ARB" "X".
        Dim FilePath = quote + quote + " " + quote + quote + " " + quote + quote + " " + quote + "ARB" + quote + " " + quote + connStr + quote
        Dim urlManager As WC_SystemURLManager = New WC_SystemURLManager()
        Dim consolePath As String = urlManager.GetFullQualifiedLocalPath() + "\CALLANIX\External\WCControls\_Files\Billing\WC_BillingConsole.exe"

        LogSchedulerAction("Executing Billing Console " & consolePath, WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)
        ' execute console app
        Dim p As Process =
            System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo(consolePath, FilePath) With {.RedirectStandardError = True, .UseShellExecute = False})


        ' Standard error is read to the end before waiting, which blocks until the console closes
        ' that stream. Reading first keeps the child from stalling on a full error pipe while this
        ' method waits.
        Dim err As String = p.StandardError.ReadToEnd()
        ' The result of the thirty-second wait is ignored, so a console that has not exited by
        ' then is left running and the method continues.
        p.WaitForExit(30000)
        ' Any text written to standard error is logged as an Error entry without the job data map;
        ' the method does not throw for it.
        If Not String.IsNullOrEmpty(err) Then
            LogSchedulerAction("Error ." & vbCrLf & err, WC_JobScheduler_LogType.Error, Nothing)
        End If
    End Sub

#End Region

End Class
