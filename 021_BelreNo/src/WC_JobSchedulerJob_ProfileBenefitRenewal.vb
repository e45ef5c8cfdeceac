Imports System.Data.SqlClient
Imports Quartz

<DisallowConcurrentExecution>
<PersistJobDataAfterExecution>
Public Class WC_JobSchedulerJob_ProfileBenefitRenewal
    Implements IJob

#Region "Private Methods"

    ''' <summary>
    ''' The body is empty, so each scheduled run returns at once and Quartz records success.
    ''' </summary>
    Public Sub Execute(ByVal context As Quartz.IJobExecutionContext) Implements Quartz.IJob.Execute

    End Sub

#End Region

End Class
