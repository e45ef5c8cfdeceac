' Sets up one shared Quartz scheduler for the application and defines the jobs it runs.
' WC_Scheduler builds the scheduler lazily from an in-memory configuration named after the
' application's database catalog. ScheduleJobIfNecessary adds a job only when its key is not
' registered yet. Each job class turns Quartz's asynchronous Execute into a synchronous Execute,
' skips its work when the job data marks it as running, loads application settings from the
' context, and then does its task. Failures are logged through WC_JobSchedulerManager and rethrown
' as JobExecutionException, so Quartz records the run as failed.
Imports Quartz
Imports System.Collections.Specialized

Public Class WC_Scheduler

    ''' <summary>
    ''' Both fields are shared for the life of the process and stay Nothing until
    ''' InitializeScheduler succeeds.
    ''' </summary>
    Private Shared _schedulerFactory As ISchedulerFactory
    Private Shared _scheduler As IScheduler


    ''' <summary>
    ''' Builds the factory from GetSchedulerProperties and blocks until Quartz hands back the
    ''' scheduler. An error is only logged, which leaves _scheduler unset, so the next GetScheduler
    ''' call tries again.
    ''' </summary>
    Public Shared Sub InitializeScheduler()
        Try
            _schedulerFactory = New Impl.StdSchedulerFactory(GetSchedulerProperties())
            ' GetResult blocks the calling thread until Quartz finishes creating the scheduler,
            ' which keeps this method synchronous for its callers.
            _scheduler = _schedulerFactory.GetScheduler().GetAwaiter().GetResult()
        Catch ex As Exception
            WC_JobSchedulerManager.LogSchedulerAction("Error On WC_Scheduler Constructor.  " & ex.GetBaseException.ToString, WC_JobSchedulerManager.WC_JobScheduler_LogType.Error, Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' Initializes on first use. If initialization failed, callers get Nothing back rather than an
    ''' exception.
    ''' </summary>
    Public Shared Function GetScheduler() As IScheduler
        If _scheduler Is Nothing Then
            InitializeScheduler()
        End If
        Return _scheduler
    End Function

    ''' <summary>
    ''' Quartz rejects a job whose key already exists, so checking the key first lets this be called
    ''' again after start-up without throwing. When the job is already present, the given trigger is
    ''' ignored, so a changed schedule does not reach an existing job.
    ''' </summary>
    Public Shared Sub ScheduleJobIfNecessary(objJob As IJobDetail, objTrigger As ITrigger)
        If Not GetScheduler.CheckExists(objJob.Key).GetAwaiter().GetResult() Then
            GetScheduler.ScheduleJob(objJob, objTrigger).GetAwaiter().GetResult()
        End If
    End Sub

    Public Shared Function GetSchedulerProperties() As NameValueCollection
        Dim objReturn As NameValueCollection

        Try
            objReturn = New NameValueCollection
            ' The instance name is tied to the database catalog, so two deployments on different
            ' catalogs get different names. For example, catalog "Sales" gives "_Quartz_Sales".
            objReturn("quartz.scheduler.instanceName") = "_Quartz_" & WC_ApplicationManager.ApplicationInstance.InitialCatalog

            ' Quartz's default pool with ten threads lets up to ten jobs run at the same time.
            objReturn("quartz.threadPool.type") = "Quartz.Simpl.DefaultThreadPool, Quartz"
            objReturn("quartz.threadPool.threadCount") = "10"
            objReturn("quartz.threadPool.threadPriority") = "2"

            ' A trigger that fires more than 60000 ms (one minute) late counts as misfired and is
            ' handled by its misfire instruction instead of running normally.
            objReturn("quartz.jobStore.misfireThreshold") = "60000"
            ' The RAM job store keeps jobs and triggers only in memory. They are lost when the
            ' process ends and must be scheduled again after each start.
            objReturn("quartz.jobStore.type") = "Quartz.Simpl.RAMJobStore, Quartz"
        Catch ex As Exception
            WC_JobSchedulerManager.LogSchedulerAction("Error On WC_Scheduler.GetSchedulerProperties.  " & ex.GetBaseException.ToString, WC_JobSchedulerManager.WC_JobScheduler_LogType.Error, Nothing)
        End Try

        ' If building the collection throws, the error is logged and whatever was assigned so far
        ' is returned, which is Nothing if the throw came before the collection was created.
        Return objReturn
    End Function

End Class

''' <summary>
''' DisallowConcurrentExecution stops two runs of the same job key from overlapping.
''' PersistJobDataAfterExecution keeps changes to the JobDataMap for the next run.
''' </summary>
<DisallowConcurrentExecution(), PersistJobDataAfterExecution()> _
Public Class WC_JobSchedulerJob_TestEmail
    Implements IJob
    ''' <summary>
    ''' Runs the work synchronously on the Quartz worker thread and then returns an
    ''' already-completed task. Exceptions from Execute therefore surface as a thrown exception, not
    ''' as a faulted task.
    ''' </summary>
    Private Function IJob_Execute(context As Quartz.IJobExecutionContext) As Task Implements Quartz.IJob.Execute
        Execute(context)
        Return Task.CompletedTask
    End Function

    Public Sub Execute(context As IJobExecutionContext)
        Try
            WC_JobSchedulerManager.LogSchedulerAction("Executing Test Email Job", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info, Nothing)

            Dim execute As Boolean = True

            ' A job whose data map holds an "IsRunning" value that converts to True skips its
            ' work. A missing key, or a Nothing context, lets the job run.
            If context IsNot Nothing AndAlso context.JobDetail.JobDataMap.Item("IsRunning") IsNot Nothing Then
                If CBool(context.JobDetail.JobDataMap.Item("IsRunning")) Then
                    execute = False
                End If
            End If

            If execute Then
                ' Settings are loaded from the context before
                ' WC_ApplicationManager.ApplicationInstance is read below.
                WC_JobSchedulerManager.PopulateApplicationSettings(context)

                Dim objEmailUtilities As New WC_EmailUtilities
                Dim strBody As String

                ' The body carries the license key held by the application instance after settings
                ' are loaded, so the message shows which settings the job ran with.
                strBody = "License Key Form Job Context:  " & WC_ApplicationManager.ApplicationInstance.LicKey
                objEmailUtilities.SendEmail("alex@company.example", "Alex Sample", "dev@company.example", "Job Scheduler", "Job Scheduler Test " & Date.Now.ToString, strBody, True, "", "", "", "")
            End If
        Catch ex As Exception
            WC_JobSchedulerManager.LogSchedulerAction("Error ." & vbCrLf & ex.GetBaseException.ToString, WC_JobSchedulerManager.WC_JobScheduler_LogType.Error, Nothing)
            ' Only the message is carried into the JobExecutionException. The full base exception
            ' appears only in the log entry written just above.
            Throw New JobExecutionException(ex.Message)
        End Try
    End Sub
End Class

<DisallowConcurrentExecution(), PersistJobDataAfterExecution()> _
Public Class WC_JobSchedulerJob_UpdateMasterPageThemes
    Implements IJob
    Private Function IJob_Execute(context As Quartz.IJobExecutionContext) As Task Implements Quartz.IJob.Execute
        Execute(context)
        Return Task.CompletedTask
    End Function

    Public Sub Execute(context As IJobExecutionContext)

    End Sub
End Class

<DisallowConcurrentExecution(), PersistJobDataAfterExecution()> _
Public Class WC_JobSchedulerJob_SocialMediaPostOfflineItems
    Implements IJob
    Private Function IJob_Execute(context As Quartz.IJobExecutionContext) As Task Implements Quartz.IJob.Execute
        Execute(context)
        Return Task.CompletedTask
    End Function

    Public Sub Execute(context As IJobExecutionContext)
        Try
            WC_JobSchedulerManager.LogSchedulerAction("Executing Social Media Offline Postings", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info, Nothing)

            Dim execute As Boolean = True

            If context IsNot Nothing AndAlso context.JobDetail.JobDataMap.Item("IsRunning") IsNot Nothing Then
                If CBool(context.JobDetail.JobDataMap.Item("IsRunning")) Then
                    execute = False
                End If
            End If

            If execute Then
                WC_JobSchedulerManager.PopulateApplicationSettings(context)

                Dim objSocialMediaManager As New WC_SocialMediaIntegrationManager
                ' Passes today's date with no time part. Which items count as due is decided by
                ' the manager.
                objSocialMediaManager.PostOfflineSocialMediaItemsIfNecessary(Date.Today)
            Else
                ' A run skipped because of the IsRunning flag is logged, so it can be told apart
                ' from a run that did nothing.
                WC_JobSchedulerManager.LogSchedulerAction("Job is already running", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info, Nothing)
            End If
        Catch ex As Exception
            WC_JobSchedulerManager.LogSchedulerAction("Error ." & vbCrLf & ex.GetBaseException.ToString, WC_JobSchedulerManager.WC_JobScheduler_LogType.Error, Nothing)
            Throw New JobExecutionException(ex.Message)
        End Try
    End Sub
End Class

<DisallowConcurrentExecution(), PersistJobDataAfterExecution()> _
Public Class WC_JobSchedulerJob_CVENTIntegration
    Implements IJob
    Private Function IJob_Execute(context As Quartz.IJobExecutionContext) As Task Implements Quartz.IJob.Execute
        Execute(context)
        Return Task.CompletedTask
    End Function

    ''' <summary>
    ''' Runs three sync steps in a fixed order: export profiles, import upcoming events, import
    ''' registrations. Each step has its own Try, so one step failing does not stop the later ones.
    ''' Only errors outside those blocks reach the outer handler and fail the job.
    ''' </summary>
    Public Sub Execute(context As IJobExecutionContext)
        Try
            WC_JobSchedulerManager.LogSchedulerAction("Executing CVENT Integration", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)

            Dim execute As Boolean = True

            If context IsNot Nothing AndAlso context.JobDetail.JobDataMap.Item("IsRunning") IsNot Nothing Then
                If CBool(context.JobDetail.JobDataMap.Item("IsRunning")) Then
                    execute = False
                End If
            End If

            If execute Then
                WC_JobSchedulerManager.PopulateApplicationSettings(context)

                Dim objCVENTManager As WC_CVentManager
                objCVENTManager = New WC_CVentManager
                ' The connection string is set before any manager call, since the export and
                ' import steps below all use this one instance.
                objCVENTManager.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString

                Dim objEmailManager As New WC_EmailManager
                Dim strCVENTAdminEmail As String
                ' The admin address is read once and reused for every failure notice, so the three
                ' steps notify the same recipients.
                strCVENTAdminEmail = objCVENTManager.CVentAdminEmail

                Try
                    WC_JobSchedulerManager.LogSchedulerAction("Exporting Profiles to CVent...", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)

                    Dim objBoolean As New WelviNo.WC_BooleanWithMessage
                    objCVENTManager.ExportProfilesToCVENT(False)

                    If Not objBoolean.Value Then
                        Throw New Exception(objBoolean.Message)
                    End If

                    WC_JobSchedulerManager.LogSchedulerAction("Exporting Profiles to CVent Complete.  " & objBoolean.Message, WC_JobSchedulerManager.WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)
                Catch exCVENT As Exception
                    ' Step failures are logged with the Info type, not Error, and the job carries
                    ' on to the next step.
                    WC_JobSchedulerManager.LogSchedulerAction("Error Exporting Profiles to CVent " & exCVENT.Message, WC_JobSchedulerManager.WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)

                    ' A notice is sent only when the address, or each address in a
                    ' semicolon-separated list, passes validation. Otherwise the failure is
                    ' recorded only in the log.
                    If WC_EmailUtilities.IsValidEmailOrSemicolonSeperatedListOfEmails(strCVENTAdminEmail) Then
                        objEmailManager.SendEmail(strCVENTAdminEmail, strCVENTAdminEmail, WC_EmailUtilities.SyvaTixSupportEmailAddress, WC_EmailUtilities.SyvaTixSupportEmailAddress, "CVENT Integration Error", "Error Exporting Profiles To CVENT" & vbCrLf & vbCrLf & exCVENT.Message, False, Nothing, "", "", "", "", "")
                    End If
                End Try

                Try
                    WC_JobSchedulerManager.LogSchedulerAction("Importing Events from CVent...", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)

                    Dim objBoolean As WelviNo.WC_BooleanWithMessage
                    objBoolean = objCVENTManager.ImportUpcomingEventsFromCVENT

                    ' A False result is turned into an exception carrying its message, so a
                    ' reported failure takes the same log-and-notify path as a thrown error.
                    If Not objBoolean.Value Then
                        Throw New Exception(objBoolean.Message)
                    End If

                    WC_JobSchedulerManager.LogSchedulerAction("Importing Events from Complete.  " & objBoolean.Message, WC_JobSchedulerManager.WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)
                Catch exCVENT As Exception
                    WC_JobSchedulerManager.LogSchedulerAction("Error Importing Events from CVent " & exCVENT.Message, WC_JobSchedulerManager.WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)

                    If WC_EmailUtilities.IsValidEmailOrSemicolonSeperatedListOfEmails(strCVENTAdminEmail) Then
                        objEmailManager.SendEmail(strCVENTAdminEmail, strCVENTAdminEmail, WC_EmailUtilities.SyvaTixSupportEmailAddress, WC_EmailUtilities.SyvaTixSupportEmailAddress, "CVENT Integration Error", "Error Importing Upcoming Events From CVENT" & vbCrLf & vbCrLf & exCVENT.Message, False, Nothing, "", "", "", "", "")
                    End If
                End Try

                Try
                    WC_JobSchedulerManager.LogSchedulerAction("Importing Registrations from CVent...", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)

                    Dim objBoolean As WelviNo.WC_BooleanWithMessage
                    ' Registrations are imported after events, and this still runs when the event
                    ' import failed.
                    objBoolean = objCVENTManager.ImportRegistrationsFromCVENT()

                    If Not objBoolean.Value Then
                        Throw New Exception(objBoolean.Message)
                    End If

                    WC_JobSchedulerManager.LogSchedulerAction("Importing Registrations from CVent Complete.  " & objBoolean.Message, WC_JobSchedulerManager.WC_JobScheduler_LogType.Info, Nothing)
                Catch exCVENT As Exception
                    WC_JobSchedulerManager.LogSchedulerAction("Error Importing Registrations from CVent " & exCVENT.Message, WC_JobSchedulerManager.WC_JobScheduler_LogType.Info, Nothing)

                    If WC_EmailUtilities.IsValidEmailOrSemicolonSeperatedListOfEmails(strCVENTAdminEmail) Then
                        objEmailManager.SendEmail(strCVENTAdminEmail, strCVENTAdminEmail, WC_EmailUtilities.SyvaTixSupportEmailAddress, WC_EmailUtilities.SyvaTixSupportEmailAddress, "CVENT Integration Error", "Error Importing Registrations From CVENT" & vbCrLf & vbCrLf & exCVENT.Message, False, Nothing, "", "", "", "", "")
                    End If
                End Try
            Else
                ' This log entry lets a skipped run be told apart from one where all three steps
                ' ran.
                WC_JobSchedulerManager.LogSchedulerAction("Job is already running", WC_JobSchedulerManager.WC_JobScheduler_LogType.Info, Nothing)
            End If
        Catch ex As Exception
            WC_JobSchedulerManager.LogSchedulerAction("Error ." & vbCrLf & ex.GetBaseException.ToString, WC_JobSchedulerManager.WC_JobScheduler_LogType.Error, Nothing)
            ' Reached only by errors outside the three step blocks, such as failing to load
            ' settings or create the managers.
            Throw New JobExecutionException(ex.Message)
        End Try
    End Sub
End Class
