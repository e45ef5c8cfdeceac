''' <summary>
''' Empty class with no members, base type or behavior of its own.
''' </summary>
Public Class WC_JobSchedulerViewModel

End Class
