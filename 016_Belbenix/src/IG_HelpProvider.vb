Imports System.Threading
Imports System.Globalization

Public Class IG_HelpProvider
    Sub New()
        'This sub defines us and then defines us to the US as this causes havoc when saving to the database.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
    End Sub

#Region "Variables"
    ''' <summary>
    ''' Built from the executable's folder once, when the shared field is first initialized.
    ''' </summary>
    Public Shared HelpProviderNamespace As String = Application.StartupPath & "\Help\WLO_Help.chm"

#End Region

#Region "Properties"
#End Region

End Class
