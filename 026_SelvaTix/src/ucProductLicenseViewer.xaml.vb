' Loads the application's product license methods, a map from name to flag, when the control first
' appears. It sorts them by name and binds them to the grid, and any failure is shown to the user
' as an error message rather than raised.
Imports System.Windows
Imports Belbenix
Imports BeltaNo

Public Class ucProductLicenseViewer
    Inherits WC_UserControl

    Dim mobj_BW1 As WC_WPFBackgroundWorker = Nothing
    Dim mbol_InitialLoadComplete As Boolean = False
    Dim mbol_TransactionsPosted As Boolean = False

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#Region "UserControl Events"

    Private Sub ucPostTransactions_LoadedInitally(sender As Object, e As RoutedEventArgs) Handles Me.LoadedInitally

        Call GetProductLicenses()

    End Sub

#End Region

#Region "Retrieval"

    Private Sub GetProductLicenses()

        Call WC_WPFApplicationHelper.DoEvents()

        Try

            Try

                With WC_WindowsFormApplication.GetProductLicenseManager

                    ' The cast throws if GetLicenseMethods returns another type. Each grid row is
                    ' a KeyValuePair whose Key is the name and whose Value is the flag.
                    dgProductLicenses.ItemsSource = From licenseMethod In CType(.GetLicenseMethods, Dictionary(Of String, Boolean)) Order By licenseMethod.Key

                End With

            Catch ex As Exception
                ' Rethrowing passes the exception to the outer handler, which reports it.
                Throw
            End Try

        Catch ex As Exception
            Call WC_WPFDisplayMessage.DisplayErrorMessage(ex, "")
        End Try

    End Sub

#End Region

End Class
