' Sets the calling thread's culture to en-US whenever an instance is constructed.
Imports System.Threading

Public Class IG_ApplicationConnections

    Public Sub New()
        MyBase.New()

        Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

    End Sub

End Class
