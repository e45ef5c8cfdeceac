Imports BelreNo

Namespace WC_Library

    ''' <summary>
    ''' Helpers the shared controls use: which application hosts them, and the recording of user
    ''' activity (a button or link click) in the current user session.
    ''' </summary>
    Public Class WC_Utilities

        ''' <summary>
        ''' True when the running program is the SelvaTix client (its entry assembly is SelvaTix).
        ''' </summary>
        Public Shared Function IsApplicationSelvaTix() As Boolean
            Dim lobj_Entry As Reflection.Assembly = Reflection.Assembly.GetEntryAssembly()
            Return lobj_Entry IsNot Nothing AndAlso String.Equals(lobj_Entry.GetName().Name, "SelvaTix", StringComparison.OrdinalIgnoreCase)
        End Function

        ''' <summary>
        ''' Adds an activity row named ActivityName to the active user session.
        ''' </summary>
        Public Sub RecordUserSessionData(ByVal ActivityName As String)
            Dim lobj_SessionManager As New WC_SessionManager
            lobj_SessionManager.AddSessionTrackingData(WC_SessionManager.ActiveSessionID, "Activity", "", ActivityName, "")
        End Sub

    End Class

End Namespace
