' Hosts a download view whose state comes from a WC_FileDownloadViewModel in DataContext, and
' listens for that view model's property changes. When DownloadComplete turns true, it either
' finishes at once or, if the file is to be launched, switches the progress bar to indeterminate
' and waits for LaunchedFileIsRunning to turn false. Finishing unhooks the handler, disposes the
' view model and shows a completion message, then shuts down the application or closes the parent
' window.
Imports System.Windows
Imports WelviNo
Imports BeltaNo
Imports ElsaRo

Public Class ucFileDownload

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Assumes DataContext is already the view model and Parent is a Window, because either cast
    ''' throws otherwise; WindowStyle.None removes the title bar when closing is disabled.
    ''' </summary>
    Private Sub Me_LoadedInitially(sender As Object, e As RoutedEventArgs) Handles Me.LoadedInitally
        Dim viewModel As WC_FileDownloadViewModel = CType(DataContext, WC_FileDownloadViewModel)

        If viewModel.EnableWindowClose = False Then
            CType(Parent, Window).WindowStyle = WindowStyle.None
        End If

        AddHandler viewModel.PropertyChanged, AddressOf PropertyChanged
    End Sub

    ''' <summary>
    ''' A manual close disposes the view model and closes the window without the completion message.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As RoutedEventArgs) Handles btnClose.Click
        Dim viewModel As WC_FileDownloadViewModel = CType(DataContext, WC_FileDownloadViewModel)
        viewModel.Dispose()
        CType(Me.Parent, Window).Close()
    End Sub

    Private Sub PropertyChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs)
        ' Names are lowercased and trimmed before comparing, so differences in casing still match.
        If e.PropertyName.ToLower.Trim = "downloadcomplete" Then
            Dim viewModel As WC_FileDownloadViewModel = CType(DataContext, WC_FileDownloadViewModel)

            If viewModel.DownloadComplete = True Then

                If viewModel.LaunchAfterDownload = False Then
                    ' After this, no further notifications reach this handler once the view model
                    ' is disposed.
                    RemoveHandler viewModel.PropertyChanged, AddressOf PropertyChanged
                    CType(DataContext, WC_FileDownloadViewModel).Dispose()
                    WC_WPFDisplayMessage.DisplayInformationMessage($"{viewModel.Title} complete.", Nothing)

                    If viewModel.CloseApplicationOnCompletetion = True Then
                        Application.Current.Shutdown()
                    Else
                        CType(Me.Parent, Window).Close()
                    End If
                Else
                    ' The launch path waits here for LaunchedFileIsRunning instead of finishing.
                    prgProgress.IsIndeterminate = True
                    WC_WPFApplicationHelper.DoEvents()
                End If
            End If

        ElseIf e.PropertyName.ToLower.Trim = "launchedfileisrunning" Then
            Dim viewModel As WC_FileDownloadViewModel = CType(DataContext, WC_FileDownloadViewModel)

            ' The same finish steps as the non-launch path, taken only once the launched file
            ' stops running.
            If viewModel.LaunchedFileIsRunning = False Then
                RemoveHandler viewModel.PropertyChanged, AddressOf PropertyChanged
                CType(DataContext, WC_FileDownloadViewModel).Dispose()
                WC_WPFDisplayMessage.DisplayInformationMessage($"{viewModel.Title} complete.", Nothing)

                If viewModel.CloseApplicationOnCompletetion = True Then
                    Application.Current.Shutdown()
                Else
                    CType(Me.Parent, Window).Close()
                End If
            End If
        End If
    End Sub

End Class
