' Scheduled job that pushes profiles to Bigcommerce through WC_BigcommerceManager when a
' Bigcommerce license is present. The manager is given a callback that logs each error and, when
' notifications are enabled with a non-blank address, also collects it. After the push, any
' collected errors are emailed to that address in one message. All work is skipped when the
' IsRunning flag in the job data map is set, and errors from the push or the email are logged
' rather than rethrown, so Quartz sees the run as successful.
Imports System.Text
Imports Quartz

<DisallowConcurrentExecution>
<PersistJobDataAfterExecution>
Public Class WC_JobjSchedulerJob_Bigcommerce_ProfilePush
    Implements IJob

#Region "Private Methods"

    Private Function IJob_Execute(context As Quartz.IJobExecutionContext) As Task Implements Quartz.IJob.Execute
        Execute(context)
        Return Task.CompletedTask
    End Function

    Public Sub Execute(ByVal context As Quartz.IJobExecutionContext)
        Try

            '----------------------------------------------------------------
            ' Logs that the job executed.
            '----------------------------------------------------------------
            ' 10/14/2017 - Created
            '----------------------------------------------------------------


            Dim ExecutionContext = context


            LogSchedulerAction("Executing Bigcommerce Integration", WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)

            Dim runJob As Boolean = True
            If context IsNot Nothing AndAlso
                context.JobDetail.JobDataMap("IsRunning") IsNot Nothing AndAlso
                CBool(context.JobDetail.JobDataMap("IsRunning")) = True Then
                runJob = False
            End If

            If runJob = True Then

                ' Load Application Settings
                PopulateApplicationSettings(context)

                '--------------------------------------------------
                ' Begin Profile Push to Bigcommerce Execution
                '--------------------------------------------------
                ' 10/23/2017 - Created
                '--------------------------------------------------
                Try
                    ' sb to track any errors that will be sent at the end of execution
                    Dim sbError As New StringBuilder

                    ' Declare what error handling method will be.
                    Dim SendErrorMessages As Boolean = False
                    ' The lambda captures SendErrorMessages as a variable, not a value. Errors
                    ' reported while the manager is being constructed are therefore only logged,
                    ' and collection starts once the flag is set just after construction.
                    Dim logError As Action(Of String) =
                                        Sub(errorMessage)
                                            LogSchedulerAction(errorMessage, WC_JobScheduler_LogType.Error, context.JobDetail.JobDataMap)
                                            If SendErrorMessages = True Then
                                                sbError.AppendLine(errorMessage)
                                                sbError.AppendLine("")
                                            End If
                                        End Sub

                    Dim bigcommerceMgr As New WC_BigcommerceManager(logError)
                    ' Collection is enabled only when the manager has notifications on and a
                    ' non-blank notification address.
                    SendErrorMessages = bigcommerceMgr.SendNotifications _
                                        AndAlso Not String.IsNullOrWhiteSpace(bigcommerceMgr.NotificationEmailAddress)

                    ' Without a license the method returns here silently, skipping the completion
                    ' log and any email.
                    If Not bigcommerceMgr.HasBigcommerceLicense Then
                        Exit Sub
                    End If

                    LogSchedulerAction("Starting Profile Push to Bigcommerce", WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)

                    bigcommerceMgr.PushProfilesToBigcommerce()

                    LogSchedulerAction("Profile Push to Bigcommerce Complete.", WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)

                    ' Repeats the checks behind SendErrorMessages and adds that at least one error
                    ' was collected, so no email is sent after a clean push.
                    If bigcommerceMgr.SendNotifications AndAlso
                        Not String.IsNullOrWhiteSpace(bigcommerceMgr.NotificationEmailAddress) AndAlso
                       sbError.Length > 0 Then
                        Dim _emailManager As New WC_EmailManager
                        ' The notification address is passed for both of the first two arguments
                        ' and a fixed no-reply sender for the next two. Each error is followed by
                        ' a blank line in the body.
                        _emailManager.SendEmail(bigcommerceMgr.NotificationEmailAddress, bigcommerceMgr.NotificationEmailAddress, "noreply@mailer.example", "noreply@mailer.example", "Profile Push to Bigcommerce Errors", sbError.ToString(), False, Nothing, "", "", "", "", "")

                    End If

                Catch ex As Exception
                    ' Failures here are logged at Info level and swallowed, so the job still
                    ' completes without a JobExecutionException.
                    LogSchedulerAction("Error Clearing expired tokens from db " & ex.Message, WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)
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


#End Region


End Class
