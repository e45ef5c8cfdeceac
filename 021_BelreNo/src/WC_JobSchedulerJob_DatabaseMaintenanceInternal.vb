' Runs internal database maintenance as a Quartz job: it deletes token rows whose expiry time is
' earlier than the current time. It uses the same "IsRunning" check as the custom job and skips
' the work when that entry is True. Failures during the delete are caught, logged at Info level
' and not rethrown, so the job still completes. Any other exception is logged and always rethrown
' to Quartz as a JobExecutionException.
Imports Quartz
Imports WelviNo
Imports System.Web.UI.WebControls
Imports System.Web.UI

<DisallowConcurrentExecution()>
<PersistJobDataAfterExecution()>
Public Class WC_JobSchedulerJob_DatabaseMaintenanceInternal
    Implements IJob

    ''' <summary>
    ''' Quartz entry point: the work runs synchronously inside Execute, and an already completed
    ''' task is returned afterwards.
    ''' </summary>
    Private Function IJob_Execute(context As Quartz.IJobExecutionContext) As Task Implements Quartz.IJob.Execute
        Execute(context)
        Return Task.CompletedTask
    End Function

    Public Sub Execute(context As IJobExecutionContext)
        Try
            WC_JobSchedulerManager.LogSchedulerAction("Executing Database Maintenance Internal", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)

            Dim IsRunning As Boolean = True

            If context IsNot Nothing Then
                If context.JobDetail.JobDataMap("IsRunning") IsNot Nothing Then
                    If CBool(context.JobDetail.JobDataMap("IsRunning")) Then
                        IsRunning = False
                    End If
                End If
            End If

            If IsRunning Then

                ' Settings must be populated before reading the application connection string
                ' below.
                WC_JobSchedulerManager.PopulateApplicationSettings(context)


                Try
                    Dim Data As New WC_Data(WC_ApplicationManager.ApplicationInstance.ConnectionString)
                    WC_JobSchedulerManager.LogSchedulerAction("Clearing expired tokens from db...", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)
                    ' The cutoff is the current local time, including the time of day, formatted
                    ' by WC_Data for SQL.
                    Data.ExecuteDeleteCommand("Delete from Tokens Where Expires < " & WC_Data.GetDateSQLValueWithTime(Date.Now), Nothing, Nothing)
                    WC_JobSchedulerManager.LogSchedulerAction("Clearing expired tokens from dbComplete.", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)
                    Data.Dispose()
                    WC_JobSchedulerManager.LogSchedulerAction("Database Maintenance Internal Complete.", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)
                Catch ex As Exception
                    WC_JobSchedulerManager.LogSchedulerAction("Error Clearing expired tokens from db " & ex.Message, WC_JobSchedulerManager.WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)
                End Try

            Else
                WC_JobSchedulerManager.LogSchedulerAction("Job is already running", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info, Nothing)
            End If

        Catch ex As Exception
            WC_JobSchedulerManager.LogSchedulerAction("Error ." & vbCrLf & ex.GetBaseException.ToString, WC_JobSchedulerManager.WC_JobScheduler_LogType.Error, Nothing)

            Throw New JobExecutionException(ex.Message)
        End Try
    End Sub

End Class
