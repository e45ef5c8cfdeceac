' Quartz job entry point that forwards the asynchronous Execute call to a synchronous Execute and
' returns an already completed task to the scheduler.
Imports System.Data.SqlClient
Imports Quartz

<DisallowConcurrentExecution>
<PersistJobDataAfterExecution>
Public Class WC_JobSchedulerJob_ProfileBenefitRenewal
    Implements IJob

#Region "Private Methods"

    Private Function IJob_Execute(context As Quartz.IJobExecutionContext) As Task Implements Quartz.IJob.Execute
        Execute(context)
        Return Task.CompletedTask
    End Function

    Public Sub Execute(ByVal context As Quartz.IJobExecutionContext)

    End Sub

#End Region

End Class
