' Manages the application's background jobs on a Quartz scheduler obtained from WC_Scheduler: it
' maps each job-type enum member to a job class, a key name, a group name and a cron trigger, then
' hands each job and trigger pair to WC_Scheduler.ScheduleJobIfNecessary. LoadJobSchedulerJobs is
' the full reload path: it deletes every job, re-creates the built-in jobs, some of them only when
' a setting or a license allows, and then loads the active custom jobs. Each job's data map
' carries the license key and two log file paths, so code running inside a job can restore
' application settings and write log entries without a web request. Log entries are written to
' disk only when a JobDataMap is passed and an enable file beside the log holds "true".
Imports Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.Configuration
Imports System.Linq
Imports System.Xml
Imports System.Xml.Linq
Imports System.Collections
Imports System.Text
Imports System.Web
Imports System.Web.HttpContext
Imports System.Web.Caching
Imports System.Data
Imports System.Data.SqlClient
Imports System.DirectoryServices
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports WelviNo

Imports Quartz
Imports Quartz.Impl
Imports Quartz.Job
Imports Quartz.Util


Partial Public Class WC_JobSchedulerManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' Cached license key; an empty value means it has not been loaded yet, so the getter below
    ''' retries on each read until it finds a value.
    ''' </summary>
    Private mstr_LicenseKey As String = ""
    Private mobj_TimeZoneManager As New WC_TimeZoneManager

    Public Property LicenseKey() As String
        Get
            ' The key is read from the "LicKey" app setting only while a web request is active
            ' (HttpContext.Current is set); outside a request the key stays empty unless assigned
            ' through the setter.
            If mstr_LicenseKey.Trim = "" Then
                If HttpContext.Current IsNot Nothing Then
                    If ConfigurationManager.AppSettings("LicKey") IsNot Nothing Then
                        mstr_LicenseKey = ConfigurationManager.AppSettings("LicKey").ToString
                    End If
                End If
            End If
            Return mstr_LicenseKey
        End Get
        Set(value As String)
            mstr_LicenseKey = value
        End Set
    End Property

    ''' <summary>
    ''' StartJobSchedulerIfNotRunning relies on this flag to decide whether to run a full job
    ''' reload.
    ''' </summary>
    Public ReadOnly Property IsJobSchedulerRunning() As Boolean
        Get
            Return WC_Scheduler.GetScheduler.IsStarted
        End Get
    End Property


    Public Sub DeleteAllJobSchedulerData()
        ' The XML literal only serves as a multi-line text holder; its Value below yields all the
        ' delete statements as one batch, which clears the scheduler's persistent tables,
        ' including job details, triggers, locks and scheduler state.
        Dim objXDoc As XElement = <xml>
        Delete from QRTZ_TRIGGERS
Delete from QRTZ_PAUSED_TRIGGER_GRPS
Delete from QRTZ_SCHEDULER_STATE
Delete from QRTZ_SIMPLE_TRIGGERS
Delete from QRTZ_SIMPROP_TRIGGERS
Delete from QRTZ_TRIGGERS
Delete from QRTZ_FIRED_TRIGGERS
Delete from QRTZ_BLOB_TRIGGERS
Delete from QRTZ_CRON_Triggers
Delete from QRTZ_Job_Details
Delete from QRTZ_SCHEDULER_STATE
Delete from QRTZ_CALENDARS
Delete from QRTZ_LOCKS
Delete from QRTZ_Job_Details 
        </xml>

        Dim strDeleteSql As String = objXDoc.Value

        Dim objWC_DataAccessLayer = InitializeDataAccessLayer()
        objWC_DataAccessLayer.ExecuteDeleteCommand(strDeleteSql, Nothing, Nothing)

    End Sub


#Region "WC_JobSchedulerJobType_Enum"


    ''' <summary>
    ''' Member names become the prefixes of job keys, group names and trigger names, and
    ''' GetJobTypeFromJobTypeString parses names back, so renaming a member changes the identity of
    ''' stored jobs. None is 0 and the rest count up from 1.
    ''' </summary>
    Public Enum WC_JobSchedulerJobType
        None = 0
        TestEmailJob
        TestEmailJobForSree
        SocialMediaPostOfflineItems
        CustomJob
        UpdateMasterPageThemes
        CVENTIntegration
        DatabaseMaintenanceInternal
        BigcommerceIntegration
        ArbSynchronization
        WebsiteMaintenanceInternal
        ProfileBenefitRenewal
    End Enum
    ''' <summary>
    ''' Error adds an extra ERROR banner to the entry that LogSchedulerAction writes.
    ''' </summary>
    Public Enum WC_JobScheduler_LogType
        Info
        [Error]
    End Enum


#End Region

#Region "Scheduled Job Objects"

    ''' <summary>
    ''' Example: TestEmailJob with initial catalog "Db1" and custom ID 0 gives
    ''' "TestEmailJob_Key_Db1_0". The catalog separates the same job type across databases, and the
    ''' ID separates the custom jobs of one type.
    ''' </summary>
    Public Function GetWC_JobSchedulerJobTypeKeyName(ByVal JobType As WC_JobSchedulerJobType, Optional CustomJobID As Integer = 0) As String
        Return [Enum].GetName(GetType(WC_JobSchedulerJobType), JobType) & "_Key_" & WC_ApplicationManager.ApplicationInstance.InitialCatalog & "_" & CustomJobID.ToString
    End Function

    ''' <summary>
    ''' No current member name contains an underscore, so this returns the enum name unchanged.
    ''' </summary>
    Public Function GetWC_JobSchedulerJobTypeDescription(ByVal JobType As WC_JobSchedulerJobType) As String
        Return [Enum].GetName(GetType(WC_JobSchedulerJobType), JobType).Replace("_", " ")
    End Function

    ''' <summary>
    ''' GetJobDetail passes this type straight to JobBuilder.Create, so any job type that is
    ''' scheduled needs a case here; None and TestEmailJobForSree return Nothing.
    ''' </summary>
    Public Function GetWC_JobSchedulerJobTypeClassType(ByVal JobType As WC_JobSchedulerJobType) As Type
        Dim objClassType As Type = Nothing
        Select Case JobType
            Case WC_JobSchedulerJobType.TestEmailJob
                objClassType = GetType(WC_JobSchedulerJob_TestEmail)
            Case WC_JobSchedulerJobType.SocialMediaPostOfflineItems
                objClassType = GetType(WC_JobSchedulerJob_SocialMediaPostOfflineItems)
            Case WC_JobSchedulerJobType.CustomJob
                objClassType = GetType(WC_JobSchedulerJob_CustomJob)
            Case WC_JobSchedulerJobType.UpdateMasterPageThemes
                objClassType = GetType(WC_JobSchedulerJob_UpdateMasterPageThemes)
            Case WC_JobSchedulerJobType.CVENTIntegration
                objClassType = GetType(WC_JobSchedulerJob_CVENTIntegration)
            Case WC_JobSchedulerJobType.DatabaseMaintenanceInternal
                objClassType = GetType(WC_JobSchedulerJob_DatabaseMaintenanceInternal)
            Case WC_JobSchedulerJobType.BigcommerceIntegration
                objClassType = GetType(WC_JobjSchedulerJob_Bigcommerce_ProfilePush)
            Case WC_JobSchedulerJobType.ArbSynchronization
                objClassType = GetType(WC_JobjSchedulerJob_ArbSynchronization)
            Case WC_JobSchedulerJobType.WebsiteMaintenanceInternal
                objClassType = GetType(WC_JobSchedulerJob_WebsiteMaintenanceInternal)
            Case WC_JobSchedulerJobType.ProfileBenefitRenewal
                objClassType = GetType(WC_JobSchedulerJob_ProfileBenefitRenewal)
        End Select
        Return objClassType
    End Function

    ''' <summary>
    ''' Unlike the key and trigger names, the group name has no custom-job suffix, for example
    ''' "CustomJob_Group_Db1".
    ''' </summary>
    Public Function GetWC_JobSchedulerJobTypeGroupName(ByVal JobType As WC_JobSchedulerJobType) As String
        Return [Enum].GetName(GetType(WC_JobSchedulerJobType), JobType) & "_Group_" & WC_ApplicationManager.ApplicationInstance.InitialCatalog
    End Function

    ''' <summary>
    ''' Built the same way as the key name but with "_Trigger_", for example
    ''' "CustomJob_Trigger_Db1_12" for custom job 12.
    ''' </summary>
    Public Function GetWC_JobSchedulerJobTypeTriggerName(ByVal JobType As WC_JobSchedulerJobType, Optional CustomJobID As Integer = 0) As String
        Return [Enum].GetName(GetType(WC_JobSchedulerJobType), JobType) & "_Trigger_" & WC_ApplicationManager.ApplicationInstance.InitialCatalog & "_" & CustomJobID.ToString
    End Function


    ''' <summary>
    ''' For each built-in type this builds the job detail and a daily or hourly cron trigger and
    ''' passes both to WC_Scheduler, then starts the scheduler if needed. CustomJob and None have no
    ''' case, so for them the only effect is the start. Errors are logged and never thrown to the
    ''' caller.
    ''' </summary>
    Public Sub CreateJobIfNecessary(ByVal JobType As WC_JobSchedulerJobType, Optional CustomJobID As Integer = 0)
        Try

            LogSchedulerAction("Creating Job Type " & JobType.ToString, WC_JobScheduler_LogType.Info)

            Select Case JobType
                Case WC_JobSchedulerJobType.TestEmailJob
                    Dim JobDetail1 As IJobDetail = GetJobDetail(WC_JobSchedulerJobType.TestEmailJob, 0)
                    ' Quartz cron fields are seconds, minutes, hours, day of month, month, day of
                    ' week, year; this expression fires at minute 0 of every hour.
                    Dim Trigger1 As ITrigger = GetJobTrigger_CronSchedule(WC_JobSchedulerJobType.TestEmailJob, Date.Now(), "0 0 0/1 1/1 * ? *", 0)
                    WC_Scheduler.ScheduleJobIfNecessary(JobDetail1, Trigger1)

                Case WC_JobSchedulerJobType.TestEmailJobForSree
                    Dim JobDetail1 As IJobDetail = GetJobDetail(WC_JobSchedulerJobType.TestEmailJobForSree, 0)
                    Dim Trigger1 As ITrigger = GetJobTrigger_CronSchedule(WC_JobSchedulerJobType.TestEmailJobForSree, Date.Now(), "0 0 0/1 1/1 * ? *", 0)
                    WC_Scheduler.ScheduleJobIfNecessary(JobDetail1, Trigger1)


                Case WC_JobSchedulerJobType.SocialMediaPostOfflineItems
                    Dim JobDetail1 As IJobDetail = GetJobDetail(WC_JobSchedulerJobType.SocialMediaPostOfflineItems, 0)
                    Dim objWC_SocialMediaSettingManager As New WC_SocialMediaSettingsManager
                    ' Defaults to 6:00 when the setting is blank. For "07:30" the split gives
                    ' {"07","30"}, and CInt drops the leading zero, giving hour 7 and minute 30.
                    ' The bounds checks accept hours up to 24 and minutes up to 60.
                    Dim intHR As Integer = 6
                    Dim intMIN As Integer = 0
                    Dim strTime As String = objWC_SocialMediaSettingManager.GetSocialMediaSetting(WC_SocialMediaSetting.SettingNameEnum.TimeOfDayForOfflineToPostings).SettingValue.ToString
                    If (strTime.Trim <> "") Then
                        Dim strSplit() As String = strTime.Split(":".ToCharArray)
                        Dim strHR As String = ""
                        Dim strMIN As String = ""
                        If (strSplit.Count > 0) Then
                            strHR = CInt(strSplit(0)).ToString
                            strMIN = CInt(strSplit(1)).ToString
                        End If
                        If (IsNumeric(strHR) AndAlso CInt(strHR) <= 24) Then
                            intHR = CInt(strHR)
                        End If
                        If (IsNumeric(strMIN) AndAlso CInt(strMIN) <= 60) Then
                            intMIN = CInt(strMIN)
                        End If
                    End If

                    ' With hour 7 and minute 30 this builds "0 30 7 1/1 * ? *", which means
                    ' 07:30:00 every day.
                    Dim cronExpression As String = "0 " & intMIN.ToString & " " & intHR.ToString & " 1/1 * ? *"

                    'Run at 1AM
                    Dim Trigger1 As ITrigger = GetJobTrigger_CronSchedule(WC_JobSchedulerJobType.SocialMediaPostOfflineItems, Date.Now(), "0 0 1 1/1 * ? *", CustomJobID)
                    ' The trigger passed here uses the fixed 1 AM expression above and is the only
                    ' one tied to CustomJobID in this method.
                    WC_Scheduler.ScheduleJobIfNecessary(JobDetail1, Trigger1)

                Case WC_JobSchedulerJobType.UpdateMasterPageThemes
                    Dim JobDetail1 As IJobDetail = GetJobDetail(WC_JobSchedulerJobType.UpdateMasterPageThemes, 0)
                    'Run at 1AM
                    Dim Trigger1 As ITrigger = GetJobTrigger_CronSchedule(WC_JobSchedulerJobType.UpdateMasterPageThemes, Date.Now(), "0 0 1 1/1 * ? *", 0)
                    WC_Scheduler.ScheduleJobIfNecessary(JobDetail1, Trigger1)

                Case WC_JobSchedulerJobType.CVENTIntegration
                    Dim JobDetail1 As IJobDetail = GetJobDetail(WC_JobSchedulerJobType.CVENTIntegration, 0)
                    'Run at 1AM
                    Dim Trigger1 As ITrigger = GetJobTrigger_CronSchedule(WC_JobSchedulerJobType.CVENTIntegration, Date.Now(), "0 0 1 1/1 * ? *", 0)
                    WC_Scheduler.ScheduleJobIfNecessary(JobDetail1, Trigger1)


                Case WC_JobSchedulerJobType.DatabaseMaintenanceInternal
                    Dim JobDetail1 As IJobDetail = GetJobDetail(WC_JobSchedulerJobType.DatabaseMaintenanceInternal, 0)
                    'Run at 1AM
                    Dim Trigger1 As ITrigger = GetJobTrigger_CronSchedule(WC_JobSchedulerJobType.DatabaseMaintenanceInternal, Date.Now(), "0 0 1 1/1 * ? *", 0)
                    WC_Scheduler.ScheduleJobIfNecessary(JobDetail1, Trigger1)

                Case WC_JobSchedulerJobType.BigcommerceIntegration
                    Dim JobDetail1 As IJobDetail = GetJobDetail(WC_JobSchedulerJobType.BigcommerceIntegration, 0)
                    'Run at 1AM
                    Dim Trigger1 As ITrigger = GetJobTrigger_CronSchedule(WC_JobSchedulerJobType.BigcommerceIntegration, Date.Now(), "0 0 1 1/1 * ? *", 0)
                    WC_Scheduler.ScheduleJobIfNecessary(JobDetail1, Trigger1)

                Case WC_JobSchedulerJobType.WebsiteMaintenanceInternal
                    Dim JobDetail1 As IJobDetail = GetJobDetail(WC_JobSchedulerJobType.WebsiteMaintenanceInternal, 0)
                    'Run at 1AM
                    Dim Trigger1 As ITrigger = GetJobTrigger_CronSchedule(WC_JobSchedulerJobType.WebsiteMaintenanceInternal, Date.Now(), "0 0 1 1/1 * ? *", 0)
                    WC_Scheduler.ScheduleJobIfNecessary(JobDetail1, Trigger1)

                Case WC_JobSchedulerJobType.ArbSynchronization
                    Dim JobDetail1 As IJobDetail = GetJobDetail(WC_JobSchedulerJobType.ArbSynchronization, 0)
                    'Run at 2AM
                    Dim Trigger1 As ITrigger = GetJobTrigger_CronSchedule(WC_JobSchedulerJobType.ArbSynchronization, Date.Now(), "0 0 2 1/1 * ? *", 0)
                    WC_Scheduler.ScheduleJobIfNecessary(JobDetail1, Trigger1)

                Case WC_JobSchedulerJobType.ProfileBenefitRenewal
                    Dim JobDetail1 As IJobDetail = GetJobDetail(WC_JobSchedulerJobType.ProfileBenefitRenewal, 0)
                    ' Fires daily at midnight (second 0, minute 0, hour 0).
                    Dim Trigger1 As ITrigger = GetJobTrigger_CronSchedule(WC_JobSchedulerJobType.ProfileBenefitRenewal, Date.Now(), "0 0 0 1/1 * ? *", 0)
                    WC_Scheduler.ScheduleJobIfNecessary(JobDetail1, Trigger1)
            End Select

            ' Start is asynchronous and is blocked on here. Because the check runs after
            ' scheduling, the first job created by LoadJobSchedulerJobs is also what starts the
            ' scheduler.
            If (Not WC_Scheduler.GetScheduler.IsStarted) Then
                WC_Scheduler.GetScheduler.Start().GetAwaiter().GetResult()
            End If
        Catch ex As Exception
            LogSchedulerAction("Error trying to create Job Type " & JobType.ToString & " with Custom Job ID " & CustomJobID.ToString & vbCrLf & ex.GetBaseException.ToString, WC_JobScheduler_LogType.Error)
        End Try
    End Sub

    Public Sub DeleteJobIfNecessary(ByVal JobType As WC_JobSchedulerJobType)
        ' Gets its scheduler through a factory built from WC_Scheduler's properties rather than
        ' through WC_Scheduler.GetScheduler as the other methods do.
        Dim factory As ISchedulerFactory = New StdSchedulerFactory(WC_Scheduler.GetSchedulerProperties)
        Dim Scheduler As IScheduler = factory.GetScheduler().GetAwaiter().GetResult()

        ' get a "nice round" time a little in the future...
        Dim startTime As DateTimeOffset = DateBuilder.EvenMinuteDate(DateTime.UtcNow)
        startTime = DateBuilder.NextGivenSecondDate(Nothing, 10)
        Try

            ' Only names matching the default custom ID 0 are removed, so custom jobs with other
            ' IDs survive. The group loop does not narrow the key query, and any failure is
            ' swallowed without logging.
            For Each strGroup As String In Scheduler.GetJobGroupNames().GetAwaiter().GetResult()
                For Each jobKey As JobKey In Scheduler.GetJobKeys(Nothing).GetAwaiter().GetResult()
                    If jobKey.Name = GetWC_JobSchedulerJobTypeKeyName(JobType) Then
                        Scheduler.DeleteJob(jobKey).GetAwaiter().GetResult()
                    End If
                Next
            Next

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' First deletes every listed job, then Clear removes all remaining scheduling data such as
    ''' triggers and calendars. Failures are logged, not thrown.
    ''' </summary>
    Public Sub DeleteAllJobs()

        Try

            Dim JobKeyList As New List(Of JobKey)
            For Each jobKey As JobKey In WC_Scheduler.GetScheduler.GetJobKeys(Nothing).GetAwaiter().GetResult()
                JobKeyList.Add(jobKey)
            Next
            WC_Scheduler.GetScheduler.DeleteJobs(JobKeyList).GetAwaiter().GetResult()
            WC_Scheduler.GetScheduler.Clear().GetAwaiter().GetResult()

        Catch ex As Exception
            LogSchedulerAction("Error Deleting all jobs." & vbCrLf & ex.GetBaseException.ToString, WC_JobScheduler_LogType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Returns Nothing, not an empty list, when reading the keys fails, so callers must check for
    ''' Nothing.
    ''' </summary>
    Public Function GetScheduledJobs() As List(Of JobKey)

        Try

            Dim JobKeyList As New List(Of JobKey)
            For Each jobKey As JobKey In WC_Scheduler.GetScheduler.GetJobKeys(Nothing).GetAwaiter().GetResult()
                JobKeyList.Add(jobKey)
            Next
            Return JobKeyList
        Catch ex As Exception
            LogSchedulerAction("Error Deleting all jobs." & vbCrLf & ex.GetBaseException.ToString, WC_JobScheduler_LogType.Error)
        End Try
        Return Nothing
    End Function

#End Region

    ''' <summary>
    ''' The identity uses only the key name, so the job falls in the default group. The data map
    ''' values are computed here in the calling process, where the log paths come from the temp
    ''' folder because Nothing is passed. A job reads them back later through
    ''' PopulateApplicationSettings and LogSchedulerAction.
    ''' </summary>
    Public Function GetJobDetail(ByVal JobType As WC_JobSchedulerJobType, ByVal CustomJobID As Integer) As IJobDetail
        'define the job and tie it to our class
        Dim job As JobBuilder = JobBuilder.Create(GetWC_JobSchedulerJobTypeClassType(JobType))
        job.WithIdentity(GetWC_JobSchedulerJobTypeKeyName(JobType, CustomJobID))
        job.WithDescription(GetWC_JobSchedulerJobTypeDescription(JobType))
        Dim objIJobDetail As IJobDetail = job.Build()
        objIJobDetail.JobDataMap("LicenseKey") = LicenseKey
        objIJobDetail.JobDataMap("CustomJobID") = CustomJobID.ToString
        objIJobDetail.JobDataMap("EnableLogFilePath") = SchedulerEnableLogFilePath(Nothing)
        objIJobDetail.JobDataMap("LogFilePath") = SchedulerLogFilePath(Nothing)
        Return objIJobDetail
    End Function

    ''' <summary>
    ''' Enum.Parse ignores case and never returns Nothing. An unknown name throws to the caller
    ''' instead of yielding None, and a numeric string such as "3" parses to CustomJob.
    ''' </summary>
    Public Function GetJobTypeFromJobTypeString(ByVal JobName As String) As WC_JobSchedulerJobType
        Dim objWC_JobSchedulerJobType As WC_JobSchedulerJobType = WC_JobSchedulerJobType.None
        Dim objObj As Object = Nothing
        objObj = [Enum].Parse(GetType(WC_JobSchedulerJobType), JobName, True)

        If (objObj IsNot Nothing) Then
            objWC_JobSchedulerJobType = CType(objObj, WC_JobSchedulerJobType)
        End If
        Return objWC_JobSchedulerJobType
    End Function


    ''' <summary>
    ''' Full reload. DeleteAllJobs runs first so the scheduler ends up holding only the jobs created
    ''' here. Any exception aborts the rest of the loading and is only logged.
    ''' </summary>
    Public Sub LoadJobSchedulerJobs()


        Try
            Dim objWC_ConfigSettingManager As New WC_ConfigSettingManager

            LogSchedulerAction("Job Load Intialization Starting", WC_JobScheduler_LogType.Info)
            LogSchedulerAction("Deleting all jobs", WC_JobScheduler_LogType.Info)
            DeleteAllJobs()

            LogSchedulerAction("Loading Defined Jobs", WC_JobScheduler_LogType.Info)

            CreateJobIfNecessary(WC_JobSchedulerJobType.SocialMediaPostOfflineItems)

            CreateJobIfNecessary(WC_JobSchedulerJobType.DatabaseMaintenanceInternal)

            ' The setting value goes through CBool, so a value that cannot convert throws into the
            ' outer catch, and the remaining jobs, custom jobs included, are not loaded.
            If CBool(objWC_ConfigSettingManager.GetConfigSettingValue(WC_ConfigSetting.SettingGroupEnum.CVENTSettings, WC_ConfigSetting.CVENTSettings.CVENT_IsActive)) Then
                CreateJobIfNecessary(WC_JobSchedulerJobType.CVENTIntegration)
            End If

            'bigcommerce
            Dim objWC_LicenseManager As New WC_ProductLicenseManager
            ' This integration job is created only when the product license includes it; the other
            ' built-in jobs in this method load unconditionally except the one gated by config
            ' above.
            If objWC_LicenseManager.HasBigCommerce Then
                CreateJobIfNecessary(WC_JobSchedulerJobType.BigcommerceIntegration)
            End If
            CreateJobIfNecessary(WC_JobSchedulerJobType.ArbSynchronization)

            CreateJobIfNecessary(WC_JobSchedulerJobType.ProfileBenefitRenewal)

            LogSchedulerAction("Loading Custom Jobs", WC_JobScheduler_LogType.Info)
            Dim objWC_JobManager As New WC_JobManager
            Dim objWC_Jobs As List(Of WC_Job) = objWC_JobManager.GetActiveJobs
            ' Each active custom job is scheduled on its own, and LoadCustomJob catches its own
            ' errors, so one bad custom job does not stop the others.
            If objWC_Jobs.Count = 0 Then
                LogSchedulerAction("No Custom Jobs Found", WC_JobScheduler_LogType.Info)
            Else
                Dim intJobCount As Integer = objWC_Jobs.Count
                LogSchedulerAction(intJobCount.ToString & "Custom Jobs Found.  Atempting to Load them...", WC_JobScheduler_LogType.Info)
                For Each objWC_Job As WC_Job In objWC_Jobs
                    LoadCustomJob(objWC_Job)
                Next
            End If

            LogSchedulerAction("Job Load Intialization Complete", WC_JobScheduler_LogType.Info)


        Catch ex As Exception
            LogSchedulerAction("Error ." & vbCrLf & ex.GetBaseException.ToString, WC_JobScheduler_LogType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Schedules one stored custom job under a key that includes its JobID and a trigger built from
    ''' its stored cron text. If building or scheduling fails, for example on an invalid cron
    ''' expression, the owner is emailed when the address is valid.
    ''' </summary>
    Public Sub LoadCustomJob(ByVal objCustomJob As WC_Job)


        Try

            LogSchedulerAction("Getting Job Detail For Custom Job " & objCustomJob.TitleWithJobID & ".", WC_JobScheduler_LogType.Info)
            Dim JobDetail1 As IJobDetail = GetJobDetail(WC_JobSchedulerJobType.CustomJob, objCustomJob.JobID)
            ' The stored schedule is trimmed before use; IsValidCronSchedule can check such text
            ' before it is stored.
            Dim strCronSchedule As String = objCustomJob.CronSchedule.Trim
            LogSchedulerAction("Getting Job Trigger For Custom Job " & objCustomJob.TitleWithJobID & " with Cron Schedule " & strCronSchedule, WC_JobScheduler_LogType.Info)
            Dim StartDate As Date = Date.Now
            Dim Trigger1 As ITrigger = GetJobTrigger_CronSchedule(WC_JobSchedulerJobType.CustomJob, StartDate, strCronSchedule, objCustomJob.JobID)

            ' Round-tripping through ToShortDateString drops the time of day. A start of today at
            ' 15:00 becomes today's date, is not later than Date.Today, and is therefore scheduled
            ' now, while a start of tomorrow is skipped until a later reload.
            If CDate(objCustomJob.StartDate.ToShortDateString) > Date.Today Then
                LogSchedulerAction("Custom Job " & objCustomJob.Title & " will not be sceduled as it is set to start on " & objCustomJob.StartDate.ToShortDateString & ".", WC_JobScheduler_LogType.Info)
            Else
                LogSchedulerAction("Scheduling Custom Job Detail " & objCustomJob.Title & ".", WC_JobScheduler_LogType.Info)
                WC_Scheduler.ScheduleJobIfNecessary(JobDetail1, Trigger1)
            End If

        Catch ex As Exception


            Try

                LogSchedulerAction("Error scheduling Custom Job " & objCustomJob.TitleWithJobID & ". Atempting to Email Job Owner - " & objCustomJob.Email, WC_JobScheduler_LogType.Error)

                Dim strEmail As String = objCustomJob.Email
                ' The address may be one email or a semicolon-separated list. Any failure while
                ' notifying is swallowed by the empty inner catch.
                If WC_EmailUtilities.IsValidEmailOrSemicolonSeperatedListOfEmails(strEmail) Then
                    Dim objWC_EmailManager As New WC_EmailManager
                    objWC_EmailManager.SendEmail(strEmail, strEmail, _
                    WC_EmailUtilities.SyvaTixSupportEmailAddress, _
                    WC_EmailUtilities.SyvaTixSupportEmailAddress, _
                    "Job Error", _
                    "Error scheduling Custom Job " & objCustomJob.TitleWithJobID & vbCrLf & ex.GetBaseException.ToString, _
                    False, Nothing, "", "", "", "", "")


                    LogSchedulerAction("Job Owner Error Notification Email Successful to - " & objCustomJob.Email & " for " & objCustomJob.TitleWithJobID, WC_JobScheduler_LogType.Error)
                Else
                    LogSchedulerAction("Job Owners Email is invalid - " & objCustomJob.Email & " for " & objCustomJob.TitleWithJobID, WC_JobScheduler_LogType.Info)
                End If


            Catch x As Exception

            End Try

        End Try
    End Sub

    ''' <summary>
    ''' Builds a fresh detail with custom ID 0 only to get the key, creates the job if it is not
    ''' stored yet, and then fires it once immediately with the given data map. Failures are caught
    ''' and written through LogSchedulerAction.
    ''' </summary>
    Public Sub RunJobNow(ByVal JobType As WC_JobSchedulerJobType)

        Try
            LogSchedulerAction("Atempting to manually trigger job " & JobType.ToString, WC_JobScheduler_LogType.Info)

            Dim objJobDetail As IJobDetail = GetJobDetail(JobType, 0)


            ' For a type with no case in CreateJobIfNecessary, such as CustomJob, nothing is
            ' created, so the TriggerJob call below fails into the catch.
            If (Not WC_Scheduler.GetScheduler.CheckExists(objJobDetail.Key).GetAwaiter().GetResult()) Then
                CreateJobIfNecessary(JobType)
            End If
            ' These three entries repeat what GetJobDetail already stored; the map is then passed
            ' to TriggerJob as the data for this one firing.
            objJobDetail.JobDataMap("LicenseKey") = LicenseKey
            objJobDetail.JobDataMap("EnableLogFilePath") = SchedulerEnableLogFilePath(Nothing)
            objJobDetail.JobDataMap("LogFilePath") = SchedulerLogFilePath(Nothing)
            WC_Scheduler.GetScheduler.TriggerJob(objJobDetail.Key, objJobDetail.JobDataMap).GetAwaiter().GetResult()
            LogSchedulerAction("Job " & JobType.ToString & " triggered.", WC_JobScheduler_LogType.Info)

        Catch ex As Exception
            LogSchedulerAction("ERROR Atempting to manually trigger job " & JobType.ToString & "  " & ex.GetBaseException.ToString, WC_JobScheduler_LogType.Info)
        End Try
    End Sub

    ''' <summary>
    ''' Matches on key name only, so custom jobs need their CustomJobID to be found. A scheduler
    ''' that reports no executing jobs gives False.
    ''' </summary>
    Public Function IsJobRunning(ByVal JobType As WC_JobSchedulerJobType, Optional CustomJobID As Integer = 0) As Boolean
        Dim blnIsRunning As Boolean = False
        Dim objJobExecuteList As IReadOnlyCollection(Of IJobExecutionContext) = WC_Scheduler.GetScheduler.GetCurrentlyExecutingJobs().GetAwaiter().GetResult()
        Dim strKeyName As String = GetWC_JobSchedulerJobTypeKeyName(JobType, CustomJobID)
        If objJobExecuteList IsNot Nothing Then
            blnIsRunning = objJobExecuteList.Any(Function(ctx) (ctx.JobDetail.Key.Name = strKeyName))
        End If
        Return blnIsRunning
    End Function

    ''' <summary>
    ''' Runs the custom job synchronously on the caller's thread, bypassing the scheduler, its
    ''' triggers and its JobDataMap. Activator is given nonPublic True, so a non-public constructor
    ''' is also accepted.
    ''' </summary>
    Public Sub RunCustomJobJobNow(ByVal JobID As Integer)

        Dim objWC_JobSchedulerJob_CustomJob As WC_JobSchedulerJob_CustomJob = CType(Activator.CreateInstance(GetType(WC_JobSchedulerJob_CustomJob), True), WC_JobSchedulerJob_CustomJob)
        objWC_JobSchedulerJob_CustomJob.RunCustomJob(JobID)

    End Sub

    ''' <summary>
    ''' Overload for callers that already hold the license key, for example from the LicenseKey
    ''' property.
    ''' </summary>
    Public Shared Sub PopulateApplicationSettings(ByVal LicenseKey As String)
        LogSchedulerAction("Atempting to load Application Settings From LicKey " & LicenseKey, WC_JobScheduler_LogType.Info)
        WC_ApplicationManager.ApplicationInstance.PopulateApplicationSettingsFromRemoteServer(LicenseKey)
    End Sub
    ''' <summary>
    ''' Overload used inside a running job: it reads the "LicenseKey" entry that GetJobDetail stored
    ''' in the job's data map. Exceptions are rethrown to the job.
    ''' </summary>
    Public Shared Sub PopulateApplicationSettings(ByVal context As IJobExecutionContext)

        Try
            LogSchedulerAction("Atempting to load Application Settings From Context", WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)
            If context IsNot Nothing Then
                Dim LicenseKey As String = CType(context.JobDetail.JobDataMap, StringKeyDirtyFlagMap).GetString("LicenseKey")
                LogSchedulerAction("Context LicKey is " & LicenseKey, WC_JobScheduler_LogType.Info, context.JobDetail.JobDataMap)
                WC_ApplicationManager.ApplicationInstance.PopulateApplicationSettingsFromRemoteServer(LicenseKey)
            Else
                LogSchedulerAction("Error Atempting to load Application Settings From Context - No Context Found", WC_JobScheduler_LogType.Error, context.JobDetail.JobDataMap)

            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Without a map (the web side, when a job is built) this returns the temp-folder path; with a
    ''' map (inside a job) it returns the "LogFilePath" value stored earlier. Errors are rethrown
    ''' wrapped, with the base exception text.
    ''' </summary>
    Public Shared Function SchedulerLogFilePath(Optional ByVal JobDataMap As JobDataMap = Nothing) As String
        Dim strFilePath As String = ""
        Try

            If (JobDataMap Is Nothing) Then
                Dim objWC_SystemURLManager As New WC_SystemURLManager
                strFilePath = objWC_SystemURLManager.GetTempFolder_FullyQualifiedLocalPath & "\JobSchedulerLog.txt"
            Else
                strFilePath = CStr(CType(JobDataMap, DirtyFlagMap(Of String, Object))("LogFilePath"))
            End If

        Catch ex As Exception
            Throw New Exception("Error calling SchedulerLogFilePath.  " & ex.GetBaseException.ToString)
        End Try
        Return strFilePath
    End Function
    ''' <summary>
    ''' Same pattern as SchedulerLogFilePath, for the file whose content switches logging on, stored
    ''' under "EnableLogFilePath".
    ''' </summary>
    Public Shared Function SchedulerEnableLogFilePath(ByVal JobDataMap As JobDataMap) As String
        Dim strFilePath As String = ""
        Try


            If (JobDataMap Is Nothing) Then
                Dim objWC_SystemURLManager As New WC_SystemURLManager
                strFilePath = objWC_SystemURLManager.GetTempFolder_FullyQualifiedLocalPath & "\JobSchedulerEnableLog.txt"
            Else
                strFilePath = CStr(CType(JobDataMap, DirtyFlagMap(Of String, Object))("EnableLogFilePath"))
            End If

        Catch ex As Exception
            Throw New Exception("Error calling SchedulerEnableLogFilePath.  " & ex.GetBaseException.ToString)
        End Try
        Return strFilePath
    End Function
    ''' <summary>
    ''' Logging is on only if the enable file exists and its whole text parses as a Boolean true,
    ''' for example "true" or "True". Any other text, a missing file or a read error gives False.
    ''' </summary>
    Public Shared Function CanLogJobSchedulerActions(ByVal JobDataMap As JobDataMap) As Boolean
        Dim blnResult As Boolean = False
        Try

            If (File.Exists(SchedulerEnableLogFilePath(JobDataMap))) Then
                Dim strText As String = My.Computer.FileSystem.ReadAllText(SchedulerEnableLogFilePath(JobDataMap))
                Dim blnValue As Boolean = False

                If Boolean.TryParse(strText, blnValue) Then
                    blnResult = blnValue
                End If
            End If
        Catch ex As Exception

        End Try
        Return blnResult
    End Function
    ''' <summary>
    ''' Always targets the default temp-folder path, not a path from a job's data map, and, unlike
    ''' the logging methods, lets file errors reach the caller.
    ''' </summary>
    Public Shared Sub ClearSchedulerLog()
        Dim strFilePath As String = SchedulerLogFilePath()
        Dim fl As New FileInfo(strFilePath)
        If (fl.Exists) Then
            fl.Delete()
        End If
    End Sub

    ''' <summary>
    ''' Writes only when a JobDataMap is passed and logging is enabled for it. Calls made without a
    ''' map, as most in this class are, write nothing. Any error is swallowed so logging cannot
    ''' break a job.
    ''' </summary>
    Public Shared Sub LogSchedulerAction(ByVal Action As String, Optional ByVal LogType As WC_JobScheduler_LogType = WC_JobScheduler_LogType.Info, Optional ByVal JobDataMap As JobDataMap = Nothing)
        Try
            If (JobDataMap IsNot Nothing AndAlso CanLogJobSchedulerActions(JobDataMap)) Then
                Dim objStarLine As String = "*****"

                Dim strFilePath As String = SchedulerLogFilePath(JobDataMap)
                ' Each entry starts with two blank lines and a line of the form
                ' *****timestamp*****; Error entries add an *****ERROR***** line, and the action
                ' text follows on its own line, appended to the file.
                Dim strLogText As String = vbCrLf & vbCrLf & objStarLine & Date.Now.ToString & objStarLine
                If (LogType = WC_JobScheduler_LogType.Error) Then
                    strLogText &= vbCrLf & vbCrLf & objStarLine & "ERROR" & objStarLine
                End If
                strLogText &= vbCrLf & Action
                My.Computer.FileSystem.WriteAllText(strFilePath, strLogText, True)
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Entry point for bringing the scheduler up: if the scheduler is not started, the full reload
    ''' runs, and CreateJobIfNecessary within it starts the scheduler.
    ''' </summary>
    Public Shared Sub StartJobSchedulerIfNotRunning()
        Dim objWC_JobSchedulerManager As New WC_JobSchedulerManager
        If (Not objWC_JobSchedulerManager.IsJobSchedulerRunning) Then
            objWC_JobSchedulerManager.LoadJobSchedulerJobs()
        End If
    End Sub

    ''' <summary>
    ''' Check whether or not a CRON expression is valid
    ''' </summary>
    Public Shared Function IsValidCronSchedule(ByVal CronSchedule As String) As Boolean

        ' Delegates to Quartz's parser, so the text must use the Quartz cron format with a seconds
        ' field first, as the expressions used in this class do.
        Return CronExpression.IsValidExpression(CronSchedule)
    End Function
End Class
