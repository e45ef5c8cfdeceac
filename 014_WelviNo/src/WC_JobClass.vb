''' <summary>
''' Kind of a scheduled job, as WC_Job.JobClassID reports it: 0 saved query (DERT), 1 SQL command,
''' 2 report, 3 system job.
''' </summary>
Public Enum WC_JobClass
    DERT = 0
    SQLCommand = 1
    Report = 2
    SystemJob = 3
End Enum
