''' <summary>
''' Returns fixed license key strings for the grid and FTP components through shared properties.
''' Creating an instance sets the calling thread's culture to US English.
''' </summary>
Public Class WC_WPFXceed

#Region " Properties "
    Public Shared ReadOnly Property GridLicenseKey() As String
        Get
            Return "YOUR-GRID-LICENSE-KEY"
        End Get
    End Property

    Public Shared ReadOnly Property FTPLicenseKey() As String
        Get
            Return "YOUR-FTP-LICENSE-KEY"
        End Get
    End Property
#End Region

#Region " Constructors "
    Public Sub New()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub
#End Region

End Class
