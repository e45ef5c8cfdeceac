Imports Xceed.Grid
Imports Xceed.Ftp

''' <summary>
''' Holds the Xceed license key strings. Constructing an instance also switches the calling thread's
''' culture to en-US.
''' </summary>
Public Class IG_Xceed

    Public Shared ReadOnly Property GridLicenseKey() As String
        Get
            Return "YOUR-XCEED-GRID-LICENSE-KEY"
        End Get
    End Property

    Public Shared ReadOnly Property FTPLicenseKey() As String
        Get
            Return "YOUR-XCEED-FTP-LICENSE-KEY"
        End Get
    End Property

    Public Sub New()
        'Set the current culture of thsi service to the standard US Culture so numbers a worked on consistently in all stacks
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

    End Sub

End Class
