''' <summary>
''' Program-wide state of the Windows Forms screens. sint_WC_SessionID is the user's tracking session
''' (WC_Session.SessionID): set when a session starts (IG_WC_Session.InitializeUserSessionTracking) and
''' when a form is made (WC_WindowsForm, from the WPF main window); activity rows carry it.
''' </summary>
Public Module Module1

    Public sint_WC_SessionID As Integer = 0

End Module
