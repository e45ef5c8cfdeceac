Imports Quartz

Partial Public Class WC_JobSchedulerManager

    ''' <summary>
    ''' A trigger that fires the job on the Quartz cron schedule from StartDate on. Its key is the
    ''' job's key with "_Trigger". A custom job's schedule is read in the job's time zone; the
    ''' system jobs run in this machine's.
    ''' </summary>
    Public Function GetJobTrigger_CronSchedule(ByVal JobType As WC_JobSchedulerJobType, ByVal StartDate As Date, ByVal CronSchedule As String, ByVal CustomJobID As Integer) As ITrigger
        Dim objTimeZone As TimeZoneInfo = TimeZoneInfo.Local
        If JobType = WC_JobSchedulerJobType.CustomJob AndAlso CustomJobID > 0 Then
            Dim objJob As WC_Job = New WC_JobManager().GetJob(CustomJobID)
            If objJob IsNot Nothing AndAlso objJob.TimeZoneID > 0 Then objTimeZone = mobj_TimeZoneManager.GetTimeZoneInfo(objJob.TimeZoneID)
        End If
        Return TriggerBuilder.Create() _
            .WithIdentity(GetWC_JobSchedulerJobTypeKeyName(JobType, CustomJobID) & "_Trigger") _
            .StartAt(New DateTimeOffset(StartDate)) _
            .WithCronSchedule(CronSchedule, Sub(x) x.InTimeZone(objTimeZone)) _
            .Build()
    End Function

End Class
