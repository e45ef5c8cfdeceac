' Sends a report from a dialog: the view model exports the file, the main window emails it, and
' then the hosting window closes after minimizing its owner.
Imports System.Windows
Imports ElsaRo

Public Class ucSendReportDialog
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub btnSend_Click(sender As Object, e As RoutedEventArgs) Handles btnSend.Click
        If TypeOf Me.DataContext Is WC_SendReportViewModel Then

            Dim SendReportVM = DirectCast(Me.DataContext, WC_SendReportViewModel)

            SendReportVM.ExportCommand.Execute(Nothing)

            ' This call is late-bound and is resolved on the main window at run time; it relies on
            ' the export above having set ExportedFilePath.
            Call CType(Application.Current.MainWindow, Object).WPF_Commands.Report_SendFileAsEmail(SendReportVM.ExportedFilePath)

            If Window.GetWindow(Me) IsNot Nothing Then
                If Window.GetWindow(Me).Owner IsNot Nothing Then
                    Window.GetWindow(Me).Owner.WindowState = WindowState.Minimized
                End If
                Window.GetWindow(Me).Close()


            End If
        End If

    End Sub
End Class
