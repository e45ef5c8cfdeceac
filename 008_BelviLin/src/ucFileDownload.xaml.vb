' Runs a download dialog in which the view model does the transfer, while this control decides
' when to start it, reports the user's choice to a web service and ends the session. On load it
' sends the embedded browser to the view model's KBURL, subscribes to PropertyChanged, and may
' begin downloading at once. The two buttons let the user start now or postpone. Each path reads a
' license key file from the application folder and, if the key is non-empty, calls
' RecordUserDataAsync with the days left before the deadline and three flags. Completion and
' launch notifications then close the window or shut the application down.
Imports System.IO
Imports System.ComponentModel
Imports System.Windows
Imports BelviLin.ws_WCInternalService

Public Class ucFileDownload
    ''' <summary>
    ''' Full path of an executable beside this process's main module; the postpone path starts it
    ''' just before shutting down.
    ''' </summary>
    Private mstr_LocalEXEWPFFile As String = System.IO.Path.GetDirectoryName(System.Diagnostics.Process.GetCurrentProcess.MainModule.FileName) + "\SelvaTix.exe"

    ''' <summary>
    ''' Assumes DataContext is a WC_FileDownloadViewModel and, when closing is disabled, that Parent
    ''' is a Window; DirectCast throws on anything else. WindowStyle.None removes the title bar and
    ''' its close button.
    ''' </summary>
    Private Sub Me_LoadedInitially(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        Dim vm As WC_FileDownloadViewModel = DirectCast(DataContext, WC_FileDownloadViewModel)

        If vm.EnableWindowClose = False Then
            Dim dialog As Window

            dialog = DirectCast(Parent, Window)
            dialog.WindowStyle = WindowStyle.None
        End If

        ' The Uri constructor throws if KBURL is not an absolute URI, which would abort this
        ' handler before any download starts.
        Dim uriKBSource As New Uri(vm.KBURL)
        Me.wbWebBrowser.Navigate(uriKBSource)

        ' Subscribing before any download starts means a DownloadComplete change raised during
        ' DownloadCommandMethod still reaches this control.
        AddHandler vm.PropertyChanged, AddressOf PropertyChanged
        ' For AppStart deployments the automatic download happens only on Windows NT version 6 or
        ' later when the account is in the Administrators role. Otherwise nothing starts and the
        ' user must pick a button. All other deployment types take the Else branch and start at
        ' once.
        If vm.DeploymentType = enumFileDeploymentType.AppStart Then
            Dim blnUserAdmin As Boolean
            Dim objPrincipal As System.Security.Principal.WindowsPrincipal
            Dim opsystem As System.OperatingSystem

            opsystem = Environment.OSVersion
            If opsystem.Platform = PlatformID.Win32NT Then
                If opsystem.Version.Major >= 6 Then
                    'This code checks whether the account in which  a. net application is being run is an administrators account
                    objPrincipal = New System.Security.Principal.WindowsPrincipal(System.Security.Principal.WindowsIdentity.GetCurrent)
                    blnUserAdmin = objPrincipal.IsInRole(System.Security.Principal.WindowsBuiltInRole.Administrator)
                    If blnUserAdmin = True Then

                        Dim ws As New WCInternalService
                        ws.Url = vm.WebServiceFullURL

                        Dim strLicKeyPath As String
                        ' When the key file is absent the key stays empty; that skips only the
                        ' service call, not the download.
                        strLicKeyPath = WC_ApplicationManager.ApplicationInstance.ApplicationFolder.FullName & "\LicKey.txt"
                        Dim fi_LicKey As FileInfo = New FileInfo(strLicKeyPath)
                        Dim strLicKey As String = ""
                        If fi_LicKey.Exists = True Then
                            strLicKey = File.ReadAllText(strLicKeyPath)
                        End If

                        Dim lngNumDaysToDelay As Integer = 0
                        ' Counts whole days, truncated, from now until the day after UpdateDate.
                        ' Example: at 10:00 on the 5th, with UpdateDate at midnight on the 7th,
                        ' the target is midnight on the 8th, 2 days 14 hours away, which gives 2.
                        ' Once that moment passes the value is zero or negative.
                        lngNumDaysToDelay = DateDiff(DateInterval.Day, DateTime.Now(), vm.UpdateDate.AddDays(1))
                        If strLicKey <> "" Then
                            ' Flags True, False, False mark an update that is starting; the call
                            ' is asynchronous and its outcome is not checked here.
                            ws.RecordUserDataAsync("evrator_request", strLicKey, _
                                              Environment.MachineName, _
                                              Environment.UserName.ToUpper, _
                                              vm.LocalVersion, _
                                              vm.ServerVersion, _
                                              lngNumDaysToDelay, True, False, False)
                        End If

                        ' Hides both choices so the user cannot postpone or start again
                        ' mid-download; progress and completion come back through PropertyChanged.
                        lnkDelayUpdate.Visibility = Windows.Visibility.Hidden
                        btnUpdateNow.Visibility = Windows.Visibility.Hidden
                        prgProgress.Visibility = Windows.Visibility.Visible
                        vm.DownloadCommandMethod()
                    End If

                End If
            End If

        Else

            ' Same steps as the administrator branch above: log the start if a key exists, show
            ' the progress bar and start downloading.
            Dim ws As New WCInternalService
            ws.Url = vm.WebServiceFullURL

            Dim strLicKeyPath As String
            strLicKeyPath = WC_ApplicationManager.ApplicationInstance.ApplicationFolder.FullName & "\LicKey.txt"
            Dim fi_LicKey As FileInfo = New FileInfo(strLicKeyPath)
            Dim strLicKey As String = ""
            If fi_LicKey.Exists = True Then
                strLicKey = File.ReadAllText(strLicKeyPath)
            End If

            Dim lngNumDaysToDelay As Integer = 0
            lngNumDaysToDelay = DateDiff(DateInterval.Day, DateTime.Now(), vm.UpdateDate.AddDays(1))
            If strLicKey <> "" Then
                ws.RecordUserDataAsync("evrator_request", strLicKey, _
                                          Environment.MachineName, _
                                          Environment.UserName.ToUpper, _
                                          vm.LocalVersion, _
                                          vm.ServerVersion, _
                                          lngNumDaysToDelay, True, False, False)
            End If

            lnkDelayUpdate.Visibility = Windows.Visibility.Hidden
            btnUpdateNow.Visibility = Windows.Visibility.Hidden
            prgProgress.Visibility = Windows.Visibility.Visible
            vm.DownloadCommandMethod()
        End If
    End Sub

    Private Sub wbWebBrowser_DocumentCOmplete(ByVal sender As Object, ByVal e As System.Windows.Navigation.NavigationEventArgs) Handles wbWebBrowser.LoadCompleted

    End Sub

    Private Sub PropertyChanged(ByVal sender As Object, _
                                ByVal e As System.ComponentModel.PropertyChangedEventArgs)

        ' Property names are compared lowercased and trimmed. Each closing path removes this
        ' handler before Dispose, so no later notification reaches it.
        If e.PropertyName.ToLower.Trim = "downloadcomplete" Then
            Dim vm As WC_FileDownloadViewModel = DirectCast(DataContext, WC_FileDownloadViewModel)
            If vm.DownloadComplete = True Then
                ' With no launch step the download is the end: the user is told it finished, then
                ' either the whole application shuts down or only the hosting window closes.
                If vm.LaunchAfterDownload = False Then
                    RemoveHandler vm.PropertyChanged, AddressOf PropertyChanged
                    vm.Dispose()
                    WC_WPFDisplayMessage.DisplayInformationMessage(vm.Title & " complete.", Nothing)
                    If vm.CloseApplicationOnCompletetion = True Then
                        Application.Current.Shutdown()
                    Else
                        Dim dw As Window = DirectCast(Parent, Window)
                        dw.Close()
                    End If
                Else
                    ' With a launch to follow, the bar turns indeterminate and DoEvents lets the
                    ' UI repaint; the window stays open until LaunchedFileIsRunning becomes False.
                    prgProgress.IsIndeterminate = True
                    WC_WPFApplicationHelper.DoEvents()
                End If
            End If
        ElseIf e.PropertyName.ToLower.Trim = "launchedfileisrunning" Then
            Dim vm As WC_FileDownloadViewModel = DirectCast(DataContext, WC_FileDownloadViewModel)
            ' Closes once the launched file is no longer running, with the same choice between
            ' shutdown and close as a finished download.
            If vm.LaunchedFileIsRunning = False Then
                RemoveHandler vm.PropertyChanged, AddressOf PropertyChanged
                vm.Dispose()
                If vm.CloseApplicationOnCompletetion = True Then
                    Application.Current.Shutdown()
                Else
                    Dim dw As Window = DirectCast(Parent, Window)
                    dw.Close()
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Postpones only when a license key is present; with no key the click changes nothing.
    ''' </summary>
    Private Sub lnkDelayUpdate_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles lnkDelayUpdate.Click
        Dim vm As WC_FileDownloadViewModel = DirectCast(DataContext, WC_FileDownloadViewModel)
        Dim ws As New WCInternalService
        ws.Url = vm.WebServiceFullURL
        Dim strLicKeyPath As String
        strLicKeyPath = WC_ApplicationManager.ApplicationInstance.ApplicationFolder.FullName & "\LicKey.txt"
        Dim fi_LicKey As FileInfo = New FileInfo(strLicKeyPath)
        Dim strLicKey As String = ""
        If fi_LicKey.Exists = True Then
            strLicKey = File.ReadAllText(strLicKeyPath)
        End If

        Dim lngNumDaysToDelay As Integer = 0
        lngNumDaysToDelay = DateDiff(DateInterval.Day, DateTime.Now(), vm.UpdateDate.AddDays(1))
        ' Enables TLS 1.0, 1.1 and 1.2 for every later HTTPS connection in the process, not just
        ' this service; only this handler sets it.
        System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls Or _
                                                          Net.SecurityProtocolType.Tls11 Or _
                                                          Net.SecurityProtocolType.Tls12

        If strLicKey <> "" Then

            ' Adding one day keeps the whole update day inside the grace period when UpdateDate
            ' has no time part. Within that period the user may postpone; after it, only updating
            ' now or closing is offered.
            If vm.UpdateDate.AddDays(1) > DateTime.Now() Then
                Dim dlg As New ucDialog_ScrollableMessage

                dlg.ButtonType = ucDialog_ScrollableMessage.ucDialog_ScrollableMessageButtonType.OK
                dlg.OKButtonContent = "OK, I'll install the update later."

                dlg.Message = "You have chosen not to update BelbeNix Connect at this time.  You will need to update BelbeNix Connect by " & _
                              vm.UpdateDate.ToLongDateString & ".  " & _
                              "If you do not complete the update by " & _
                              vm.UpdateDate.ToLongDateString & _
                              ", BelbeNix Connect will no longer run on your computer."

                ' A True result accepts the postponement: it is logged with flags False, True,
                ' False, the local executable starts and this application shuts down. Any other
                ' result changes nothing.
                If WC_WPFApplicationHelper.ShowDialog(dlg, 300, 400, "", 300, 400) = True Then

                    ws.RecordUserDataAsync("evrator_request", strLicKey, _
                                           Environment.MachineName, _
                                           Environment.UserName.ToUpper, _
                                           vm.LocalVersion, _
                                           vm.ServerVersion, _
                                           lngNumDaysToDelay, False, True, False)

                    Process.Start(mstr_LocalEXEWPFFile)
                    Windows.Application.Current.Shutdown()
                End If

            Else

                ' Past the deadline, OK logs True, False, True and starts the download in place.
                ' Any other result logs False, True, True and shuts down.
                If WC_WPFApplicationHelper.ShowDialog(New ucDialog_ScrollableMessage With _
                                                      {.ButtonType = ucDialog_ScrollableMessage.ucDialog_ScrollableMessageButtonType.OKCancel, _
                                                       .OKButtonContent = "Update now", _
                                                       .CancelButtonContent = "Close BelbeNix", _
                                                       .Message = "You have passed the date needed to update BelbeNix Connect.  The update must be completed before you can continue using BelbeNix Connect.  " & _
                                                                  "Please contact your computer administrator for assistance.  In you need additional help, please call BelbeNix Support at 888-555-0100."}, _
                                                      300, 400, "", 300, 400) = True Then

                    ws.RecordUserDataAsync("evrator_request", strLicKey, _
                                           Environment.MachineName, _
                                           Environment.UserName.ToUpper, _
                                           vm.LocalVersion, _
                                           vm.ServerVersion, _
                                           lngNumDaysToDelay, True, False, True)

                    lnkDelayUpdate.Visibility = Windows.Visibility.Hidden
                    btnUpdateNow.Visibility = Windows.Visibility.Hidden
                    prgProgress.Visibility = Windows.Visibility.Visible
                    vm.DownloadCommandMethod()
                Else
                    ws.RecordUserDataAsync("evrator_request", strLicKey, _
                                           Environment.MachineName, _
                                           Environment.UserName.ToUpper, _
                                           vm.LocalVersion, _
                                           vm.ServerVersion, _
                                           lngNumDaysToDelay, False, True, True)

                    Windows.Application.Current.Shutdown()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Logs the start with the same flags as the automatic path and swaps the buttons for the
    ''' progress bar; this handler itself does not call DownloadCommandMethod.
    ''' </summary>
    Private Sub btnUpdateNow_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnUpdateNow.Click
        Dim vm As WC_FileDownloadViewModel = DirectCast(DataContext, WC_FileDownloadViewModel)

        Dim ws As New WCInternalService
        ws.Url = vm.WebServiceFullURL

        Dim strLicKeyPath As String
        strLicKeyPath = WC_ApplicationManager.ApplicationInstance.ApplicationFolder.FullName & "\LicKey.txt"
        Dim fi_LicKey As FileInfo = New FileInfo(strLicKeyPath)
        Dim strLicKey As String = ""
        If fi_LicKey.Exists = True Then
            strLicKey = File.ReadAllText(strLicKeyPath)
        End If

        Dim lngNumDaysToDelay As Integer = 0
        lngNumDaysToDelay = DateDiff(DateInterval.Day, DateTime.Now(), vm.UpdateDate.AddDays(1))
        If strLicKey <> "" Then
            ws.RecordUserDataAsync("evrator_request", strLicKey, _
                                   Environment.MachineName, _
                                   Environment.UserName.ToUpper, _
                                   vm.LocalVersion, _
                                   vm.ServerVersion, _
                                   lngNumDaysToDelay, True, False, False)
        End If

        lnkDelayUpdate.Visibility = Windows.Visibility.Hidden
        btnUpdateNow.Visibility = Windows.Visibility.Hidden
        prgProgress.Visibility = Windows.Visibility.Visible

    End Sub

    ''' <summary>
    ''' Each unload of this control ends the whole application, whichever path removed it.
    ''' </summary>
    Private Sub ucFileDownload_Unloaded(ByVal sender As Object, e As RoutedEventArgs) Handles Me.Unloaded
        Windows.Application.Current.Shutdown()
    End Sub
End Class
