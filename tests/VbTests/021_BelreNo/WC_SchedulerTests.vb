Imports System.Threading
Imports BelreNo
Imports Quartz
Imports WelviNo
Imports Xunit

Namespace BelreNoTests

    ''' <summary>
    ''' The job scheduler on Quartz 3: jobs are scheduled through WC_Scheduler with the properties
    ''' WC_Scheduler.GetSchedulerProperties gives, and job schedules come from WC_JobManager's cron rules.
    ''' </summary>
    Public Class WC_SchedulerTests

        ''' <summary>A job that only records that the scheduler ran it.</summary>
        Public Class SignalJob
            Implements IJob
            Public Shared ReadOnly Ran As New ManualResetEventSlim(False)
            Public Function Execute(context As IJobExecutionContext) As Task Implements IJob.Execute
                Ran.Set()
                Return Task.CompletedTask
            End Function
        End Class

        <Fact>
        Public Sub A_job_scheduled_twice_is_kept_once_and_runs()
            Dim objJob As IJobDetail = JobBuilder.Create(GetType(SignalJob)).WithIdentity("WC_SchedulerTests_Signal").Build()
            Dim objTrigger As ITrigger = TriggerBuilder.Create().StartNow().Build()

            WC_Scheduler.ScheduleJobIfNecessary(objJob, objTrigger)
            ' The key is stored now, so the second call leaves it alone instead of throwing.
            WC_Scheduler.ScheduleJobIfNecessary(objJob, TriggerBuilder.Create().StartNow().Build())
            WC_Scheduler.GetScheduler().Start().GetAwaiter().GetResult()

            Try
                Assert.True(SignalJob.Ran.Wait(TimeSpan.FromSeconds(20)))
            Finally
                ' No scheduler thread is left running when the test process ends.
                WC_Scheduler.GetScheduler().Shutdown(True).GetAwaiter().GetResult()
            End Try
        End Sub

        <Fact>
        Public Sub A_weekly_job_runs_at_5_on_its_weekday()
            Dim objJob As New WC_Job With {.Frequency = " Weekly ", .DayOfWeek = 3}
            Dim strCron As String = New WC_JobManager().GetClientFacingJobCronSchedule(objJob)
            Assert.Equal("0 0 5 ? * WED *", strCron)
            Assert.True(CronExpression.IsValidExpression(strCron))
        End Sub

        <Fact>
        Public Sub A_monthly_job_runs_at_noon_on_its_day_and_an_unknown_frequency_daily_at_5()
            Assert.Equal("0 0 12 15 1/1 ? *", New WC_JobManager().GetClientFacingJobCronSchedule(New WC_Job With {.Frequency = "monthly", .DayOfMonth = 15}))
            Assert.Equal("0 0 5 1/1 * ? *", New WC_JobManager().GetClientFacingJobCronSchedule(New WC_Job With {.Frequency = "yearly"}))
        End Sub

    End Class

End Namespace
