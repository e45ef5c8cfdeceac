' Constructing an instance only switches the current thread's culture to en-US.
Imports System.Threading

Public Class IG_URLRewrite

    Sub New()
        Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

End Class
