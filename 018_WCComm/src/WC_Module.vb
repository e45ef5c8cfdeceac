''' <summary>
''' Holds two process-wide Boolean flags visible to all code, both starting False.
''' </summary>
Module WC_Module
    Public S_StopService As Boolean
    Public S_SendLocally As Boolean = False

End Module
