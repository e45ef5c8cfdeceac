' Scheduled maintenance that deletes stale files from the website's TMP folder and then
' synchronizes ARB subscriptions through WC_ARBSubscriptionManager. Quartz calls the interface
' method, which runs Execute synchronously. Execute first checks the IsRunning flag in the job's
' data map and skips all work when it is set. Application settings are loaded before either stage
' because the folder path comes from WC_ApplicationManager.ApplicationInstance. Each stage has its
' own Try, so a cleanup failure is only logged and the ARB synchronization still runs; only errors
' outside those blocks reach the outer handler and are rethrown as a JobExecutionException.
Imports System.Data.SqlClient
Imports Quartz
Imports System.IO

<DisallowConcurrentExecution>
<PersistJobDataAfterExecution>
Public Class WC_JobSchedulerJob_WebsiteMaintenanceInternal
    Implements IJob

#Region "Private Methods"

    ''' <summary>
    ''' Runs the work synchronously on the scheduler thread, so an exception from Execute is thrown
    ''' directly from here instead of being returned in a faulted task.
    ''' </summary>
    Private Function IJob_Execute(context As Quartz.IJobExecutionContext) As Task Implements Quartz.IJob.Execute
        Execute(context)
        Return Task.CompletedTask
    End Function

    Public Sub Execute(ByVal context As Quartz.IJobExecutionContext)
        Try

            '----------------------------------------------------------------
            ' Performs maintenance on the Websites Maintenance
            ' 1) Clear any files more then X days old in the Belbenix/callanix/External/WCControls/TMP
            '----------------------------------------------------------------
            ' 3/21/2013 - Created
            '----------------------------------------------------------------


            LogSchedulerAction("Executing Webiste Maintenance Internal", WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)

            ' The shown code only reads IsRunning and never sets it. A missing entry counts as not
            ' running, and any value that CBool turns into True skips the whole run.
            Dim runJob As Boolean = True
            If context IsNot Nothing AndAlso
                context.JobDetail.JobDataMap("IsRunning") IsNot Nothing AndAlso
                CBool(context.JobDetail.JobDataMap("IsRunning")) = True Then
                runJob = False
            End If

            If runJob = True Then

                ' Load Application Settings
                PopulateApplicationSettings(context)


                '----------------------------------------------------------------
                ' Clear any files more then X days old in the Belbenix/callanix/External/WCControls/TMP
                '----------------------------------------------------------------
                ' 3/21/2013 - Created
                '----------------------------------------------------------------
                Try

                    LogSchedulerAction("Locating Website tmp folder...", WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)

                    ' The folder is the web root local path with a fixed relative path appended,
                    ' so it is built only after settings are loaded above.
                    Dim tmpDirectoryPath As String = WC_ApplicationManager.ApplicationInstance.WebRootLocalPath & "\callanix\External\WCControls\TMP"

                    Dim di As New System.IO.DirectoryInfo(tmpDirectoryPath)

                    ' A missing folder is logged as Info rather than treated as an error, so the
                    ' run still goes on to the ARB stage.
                    If di.Exists = True Then

                        LogSchedulerAction("Website tmp folder found at " & tmpDirectoryPath, WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)

                        ' The cutoff is midnight thirty days before today, whatever the run time.
                        ' If today is day D, a file last written at 10:00 on D-31 is deleted,
                        ' while one written at 00:00 on D-30 is kept because the test below is
                        ' strictly less than.
                        Dim expiredDate As Date = Date.Today.AddDays(-30)

                        ' GetFiles lists only the top level of the folder, so files in subfolders
                        ' are never examined or deleted.
                        For Each fi As FileInfo In di.GetFiles
                            ' Each file has its own Try, so a locked or undeletable file is logged
                            ' at Info level and the loop moves on to the next file.
                            Try

                                ' The extension is lowered before matching, so .CSV and .Xlsx are
                                ' exempt too, and exempt files are kept regardless of age.
                                Select Case fi.Extension.ToLower()
                                    ' Excel Files is not going to be deleted.
                                    Case ".csv", ".xls", ".xlsx"
                                        LogSchedulerAction("File " & fi.Name & "  was not deleted because its extension of " & fi.Extension.ToLower() & " is exempt.", WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)
                                    Case Else
                                        ' If the file is more then 30 days old it will be deleted. 
                                        If fi.LastWriteTime < expiredDate Then
                                            fi.Delete()
                                            LogSchedulerAction("File " & fi.Name & "  was deleted.", WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)
                                        Else
                                            LogSchedulerAction("File " & fi.Name & "  was not deleted because its LastWriteTime was > " & expiredDate.ToShortDateString() & ".", WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)
                                        End If
                                End Select

                            Catch ex As Exception
                                LogSchedulerAction("Error Atempting to delete file " & fi.Name & " " & ex.Message, WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)
                            End Try
                        Next

                    Else
                        LogSchedulerAction("Website tmp folder not found at " & tmpDirectoryPath, WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)
                    End If

                    LogSchedulerAction("Deleteing old tmp files job complete.", WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)

                    LogSchedulerAction("Website Maintenance Internal Complete.", WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)


                Catch ex As Exception
                    LogSchedulerAction("Error Performing Website Maintenance " & ex.Message, WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)
                End Try

                '----------------------------------------------------------------
                ' Synchonizes ARB Subscriptions between Authorize.net servers and our servers.
                '----------------------------------------------------------------
                ' 2/4/2014 - Created
                '----------------------------------------------------------------
                Try
                    ' This stage runs after cleanup whether or not cleanup succeeded; its errors
                    ' are also logged at Info level and do not fail the job.
                    LogSchedulerAction("Synchonizing ARB Subscriptions", WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)
                    Dim arbManager As New WC_ARBSubscriptionManager()
                    arbManager.SynchronizeARBSubscriptions()
                Catch ex As Exception
                    LogSchedulerAction("Error synchronizing ARB Subscriptions " & ex.Message, WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)
                End Try


            Else
                ' Job is already running.  Do nothing.
                LogSchedulerAction("Job is already running", WC_JobScheduler_LogType.Info, Nothing)
            End If

        Catch ex As Exception
            ' Logs the full base exception without the job data map, then rethrows only the
            ' message so Quartz records the run as failed.
            LogSchedulerAction("Error ." & vbCrLf & ex.GetBaseException.ToString(), WC_JobScheduler_LogType.Error, Nothing)
            Throw New JobExecutionException(ex.Message)
        End Try


    End Sub


#End Region

End Class
