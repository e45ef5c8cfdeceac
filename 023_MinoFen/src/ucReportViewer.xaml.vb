' Hosts a report in a WPF viewer control, loading it on a background worker and then showing,
' printing, sending or scheduling it. When the control first loads, it sets job-scheduling access,
' records session tracking and calls InitializeReport, which runs BW1_DoWork off the UI thread to
' load the report, set record selection and log on to the database. BW1_Completed then either
' shows the parameter grid or calls ShowOrPrintReport. Every handler reads the view model from
' DataContext. mobol_InitalLoadComplete tells the first load apart from a refresh, and on a
' refresh the parameter collections are kept in fields across Report.Refresh and restored
' afterwards. Closing the window cancels a running worker, or closes and disposes the report.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Controls.Primitives
Imports System.Windows.Input
Imports SAPBusinessObjects.WPF.Viewer
Imports BelreNo
Imports WelviNo
Imports ElsaRo
Imports BeltaNo

''' <summary>
''' Interaction logic for ucReportViewer.xaml
'''</summary>
Partial Public Class ucReportViewer
    Inherits WC_UserControl

    'Member Variables:
    Private mobol_InitalLoadComplete As Boolean = False
    ''' <summary>
    ''' One worker serves the first load and every refresh. InitializeReport sets
    ''' WorkerSupportsCancellation before each run so that Me_Close can cancel it.
    ''' </summary>
    Private mobj_BW1 As New BackgroundWorker
    ''' <summary>
    ''' Filled only on a refresh where the view model has parameter setters. It holds them while the
    ''' view model's collections are cleared, and it is restored in preference to mobj_Parameters.
    ''' </summary>
    Private mobj_ParameterSetters As WC_ObservableCollection(Of WC_ReportParameterSetter)
    ''' <summary>
    ''' Filled on a refresh only when there are no setters but there are plain parameters. It is
    ''' restored only when mobj_ParameterSetters is Nothing.
    ''' </summary>
    Private mobj_Parameters As WC_ObservableCollection(Of WC_ReportParameter)
    ''' <summary>
    ''' Declared As Object, so members such as GetProductLicenseManager, WPF_Commands and
    ''' WC_WPFDisplayMessage are resolved late-bound at run time. It is read once, when the control
    ''' is constructed.
    ''' </summary>
    Private mobj_WPFApplicationWindow As Object = Application.Current.MainWindow

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

#Region " Me Events "
    ''' <summary>
    ''' Runs on every Loaded. It makes the hosting window the viewer's owner, sizes that window to
    ''' 820 by 620, and hooks Closed so Me_Close can stop the worker or release the report.
    ''' </summary>
    Private Sub Me_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        If Window.GetWindow(Me) IsNot Nothing Then
            Dim objWindowReport As Window = Window.GetWindow(Me)
            Me.crReportViewer.Owner = objWindowReport
            objWindowReport.Height = 620
            objWindowReport.Width = 820
            AddHandler objWindowReport.Closed, AddressOf Me_Close
        End If
    End Sub

    Private Sub Me_LoadedInitially(sender As Object, e As RoutedEventArgs) Handles Me.LoadedInitally
        ' Set Job Security:
        Dim objUser As WC_User = WC_UserManager.GetUserByUserNum(WC_ApplicationManager.ApplicationInstance.WC_UserNum)
        ' Access level of the current role for the Automated_Jobs element. Anything other than
        ' FullAccess disables scheduling below, the same as a missing job scheduler license.
        Dim intJobSecurity As WC_UserSecurityElement.WC_SecurityElementAccessLevel
        intJobSecurity = New WC_SecurityManager().GetUserAccessType(WC_SecurityElement.WC_SecurityElementName.Automated_Jobs, WC_ApplicationManager.ApplicationInstance.WC_UserRoleID)

        'Display messaging and disable access if the user has no job scheduler license or full permission
        If mobj_WPFApplicationWindow.GetProductLicenseManager.HasJobScheduler = False Or intJobSecurity <> WC_UserSecurityElement.WC_SecurityElementAccessLevel.FullAccess Then
            ' The cast here has no TypeOf check, so this branch expects DataContext to already be
            ' a WC_ReportViewModel.
            Dim objReportVM As WC_ReportViewModel = DataContext
            ' Clearing HasJobID and giving the view model an empty WC_Job drops any job state, and
            ' the checkbox is disabled so the user cannot turn it back on.
            objReportVM.HasJobID = False
            objReportVM.Job = New WC_Job
            chkHasJobID.IsEnabled = False
            lblJobSchedulerNoLicenseMessage.Visibility = Visibility.Visible
        Else
            chkHasJobID.IsEnabled = True
            lblJobSchedulerNoLicenseMessage.Visibility = Visibility.Collapsed
        End If


        'Set Flags:
        lnkPrintReport.SetValue(Panel.ZIndexProperty, 0)
        ' The print, send and refresh links are all put on z-index 0.
        lnkSendReport.SetValue(Panel.ZIndexProperty, 0)
        lnkRefreshReport.SetValue(Panel.ZIndexProperty, 0)

        ' Everything after this point needs the report view model; with any other DataContext, no
        ' title is set and no load starts.
        If TypeOf DataContext Is WC_ReportViewModel Then
            'Set Brief variables:
            Dim objVM As WC_ReportViewModel = DataContext
            'Set title to display name
            If Window.GetWindow(Me) IsNot Nothing Then
                If objVM.ReportDisplayName IsNot Nothing Then
                    Window.GetWindow(Me).Title = objVM.ReportDisplayName
                End If
            End If

            ' Session tracking is best-effort: any exception from reading the session ID or
            ' storing the tracking data is discarded, so the report still loads.
            Try
                Dim intUserSessionID As Object = CObj(Application.Current.MainWindow).GetCurrentWCSessionID
                Dim objSessionManager As New WC_SessionManager
                objSessionManager.AddReportSessionTrackingData(intUserSessionID, objVM.ReportFileName, objVM.ReportFullPath)
            Catch ex As Exception
            End Try

            ' Called last, after the title and tracking are set, because it starts the
            ' asynchronous load.
            InitializeReport(objVM)
        End If
    End Sub

    ''' <summary>
    ''' While the worker is busy, only cancellation is requested, and the report is not touched
    ''' because the worker may still be using it. Otherwise the loaded report is closed and then
    ''' disposed. Exceptions are swallowed so they cannot interrupt the window closing.
    ''' </summary>
    Private Sub Me_Close(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If Not mobj_BW1 Is Nothing Then
                If mobj_BW1.IsBusy Then
                    mobj_BW1.CancelAsync()
                Else
                    If TypeOf DataContext Is WC_ReportViewModel Then
                        Dim objReportVM As WC_ReportViewModel = DataContext

                        If objReportVM.Report IsNot Nothing Then
                            objReportVM.Report.Close()
                            objReportVM.Report.Dispose()
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region " Report Loading Thread "
    ''' <summary>
    ''' Shows the initializing label and hides both grids. BW1_Completed reveals one of them later.
    ''' If the worker is already busy, nothing starts, so a refresh requested during a load is
    ''' ignored.
    ''' </summary>
    Private Sub InitializeReport(ByVal objVM As WC_ReportViewModel)
        lblInitializing.Visibility = Visibility.Visible
        grdReportViewer.Visibility = Visibility.Collapsed
        grdParameters.Visibility = Visibility.Collapsed
        If Not mobj_BW1 Is Nothing Then
            If Not mobj_BW1.IsBusy Then
                mobj_BW1.WorkerSupportsCancellation = True
                AddHandler mobj_BW1.DoWork, AddressOf BW1_DoWork
                AddHandler mobj_BW1.RunWorkerCompleted, AddressOf BW1_Completed
                ' The view model travels as the worker argument and comes back as its result, so
                ' the completion handler works on the same instance.
                mobj_BW1.RunWorkerAsync(objVM)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on a thread-pool thread. Any exception it raises reaches BW1_Completed through e.Error
    ''' instead of propagating here.
    ''' </summary>
    Private Sub BW1_DoWork(sender As Object, e As DoWorkEventArgs)
        Dim objVM As WC_ReportViewModel = e.Argument
        objVM.LoadReport()
        objVM.SetRecordSelection()
        ' LogOnToDatabase is passed objVM.Report after LoadReport and SetRecordSelection have run,
        ' in that order.
        objVM.LogOnToDatabase(objVM.Report)
        e.Result = objVM
    End Sub

    ''' <summary>
    ''' Runs back on the UI thread, so it may change control visibility directly.
    ''' </summary>
    Private Sub BW1_Completed(sender As Object, e As RunWorkerCompletedEventArgs)
        Dim objVM As WC_ReportViewModel = e.Result

        ' An error is rethrown here only when both the view model and its report exist. Otherwise
        ' nothing further happens, and the initializing label stays visible.
        If e.Error IsNot Nothing Then
            If objVM IsNot Nothing AndAlso objVM.Report IsNot Nothing Then
                Throw e.Error
            End If
        ElseIf e.Cancelled Then
            ' Cancellation only comes from Me_Close, so this closes the report window when it
            ' still exists.
            If Window.GetWindow(Me) IsNot Nothing Then
                Window.GetWindow(Me).Close()
            End If
        Else
            ' First load: the parameter current values are initialized and the parameters are
            ' loaded from the report.
            If Not mobol_InitalLoadComplete Then
                objVM.InitializeParameterCurrentValues()
                objVM.LoadParameters()
            Else
                ' Refresh path: setters take precedence over plain parameters. For example, a view
                ' model with 2 setters and 3 parameters saves only the 2 setters. After the
                ' clearing below, those 2 are re-added and InitializeParameterCurrentValues runs,
                ' while the 3 parameters are not re-added here.
                If objVM.ReportParameterSetters.Count > 0 Then
                    mobj_ParameterSetters = New WC_ObservableCollection(Of WC_ReportParameterSetter)
                    For Each objReportParameterSetter As WC_ReportParameterSetter In objVM.ReportParameterSetters
                        mobj_ParameterSetters.Add(objReportParameterSetter)
                    Next
                ElseIf objVM.Parameters.Count > 0 Then
                    mobj_Parameters = New WC_ObservableCollection(Of WC_ReportParameter)
                    For Each objParameter As WC_ReportParameter In objVM.Parameters
                        mobj_Parameters.Add(objParameter)
                    Next
                End If
                ' The refresh runs after the snapshot and before the view model's collections are
                ' emptied. The saved items are then put back in.
                objVM.Report.Refresh()
                objVM.Parameters.Clear()
                objVM.ReportParameterSetters.Clear()
                ' The fields persist across refreshes, so a setter snapshot from an earlier
                ' refresh is still restored here.
                If mobj_ParameterSetters IsNot Nothing Then
                    For Each objParameter As WC_ReportParameterSetter In mobj_ParameterSetters
                        objVM.ReportParameterSetters.Add(objParameter)
                    Next
                    objVM.InitializeParameterCurrentValues()
                ElseIf mobj_Parameters IsNot Nothing Then
                    For Each objParameter As WC_ReportParameter In mobj_Parameters
                        objVM.Parameters.Add(objParameter)
                    Next
                End If
            End If

            ' When no parameter needs a user value, the report is shown or printed at once.
            ' Otherwise the parameter grid is shown and its columns are sized to its now-visible
            ' width.
            If objVM.ParametersNeedingUserValues.Count = 0 Then
                lblInitializing.Visibility = Visibility.Collapsed
                ShowOrPrintReport()
            Else
                lblInitializing.Visibility = Visibility.Collapsed
                grdParameters.Visibility = Visibility.Visible
                SizeColumns()
            End If

            ' Set in both branches, so every later completion takes the refresh path above.
            mobol_InitalLoadComplete = True
        End If
    End Sub
#End Region

#Region " Item Click Events "
    ''' <summary>
    ''' Focus returns to the viewer after the print dialogs close.
    ''' </summary>
    Private Sub lnkPrintReport_Click(sender As Object, e As RoutedEventArgs) Handles lnkPrintReport.Click
        PrintReport()
        crReportViewer.Focusable = True
        crReportViewer.Focus()
    End Sub

    ''' <summary>
    ''' ShowOrPrintReport runs first so the viewer shows the report behind the dialog. If
    ''' PrintDirectly is set, it prints and closes the window before the send dialog opens.
    ''' </summary>
    Private Sub lnkSendReport_Click(sender As Object, e As RoutedEventArgs) Handles lnkSendReport.Click
        If TypeOf DataContext Is WC_ReportViewModel Then
            'Show report on ucReportViewer user control
            ShowOrPrintReport()

            'Set global (parent) VM
            Dim objVM As WC_ReportViewModel = DataContext

            'Set Send VM:
            Dim objSendVM As New WC_SendReportViewModel
            objSendVM.Report = objVM.Report

            'Create Modal Popup Dialog
            Dim objucSendReportDialog As New ucSendReportDialog
            ' The send dialog gets its own view model holding the same report instance, and it is
            ' shown modally at 400 by 150. It is owned by the report window when one exists.
            objucSendReportDialog.DataContext = objSendVM
            Dim dialog As New Window
            dialog.Height = 150
            dialog.Width = 400
            dialog.Content = objucSendReportDialog
            dialog.WindowStartupLocation = WindowStartupLocation.CenterScreen
            dialog.Icon = Application.Current.MainWindow.Icon
            dialog.Title = objSendVM.DisplayName
            If Window.GetWindow(Me) IsNot Nothing Then
                dialog.Owner = Window.GetWindow(Me)
            End If
            dialog.ShowDialog()
            crReportViewer.Focusable = True
            crReportViewer.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Builds a scheduled job from the report and the current user, saves it, and opens it in the
    ''' scheduler editor.
    ''' </summary>
    Private Sub lnkScheduleReport_Click(sender As Object, e As RoutedEventArgs) Handles lnkScheduleReport.Click
        If TypeOf DataContext Is WC_ReportViewModel Then
            Dim objJobManager As New WC_JobManager
            Dim objReportVM As WC_ReportViewModel = DataContext

            ' The duplicate check matches on the full report path and the user number. Answering
            ' No abandons the job before anything is created.
            If objJobManager.JobExistsForReportPathAndUserNum(objReportVM.ReportFullPath, WC_ApplicationManager.ApplicationInstance.WC_UserNum) Then
                Dim messageResult As MessageBoxResult = MessageBox.Show("A report with this path already exists for the current user.  Would you like to create another one?", "Confirmation", MessageBoxButton.YesNo)
                If messageResult = Global.System.Windows.MessageBoxResult.No Then Exit Sub
            End If

            Dim objJob As New WC_Job
            objJob.Title = objReportVM.ReportDisplayNameWithoutFileExtension
            objJob.ReportPath = objReportVM.ReportPath
            objJob.Description = objReportVM.ReportMeta.Descr
            objJob.Subject = objReportVM.ReportDisplayNameWithoutFileExtension
            objJob.UserNum = WC_ApplicationManager.ApplicationInstance.WC_UserNum
            ' Every cron field starts from the job manager's defaults, and the time zone comes
            ' from WC_AssociationInfoManager.
            objJob.CronSchedule = objJobManager.GetDefaultCronSchedule
            objJob.CronSecond = objJobManager.GetDefaultCronSecond
            objJob.CronMinute = objJobManager.GetDefaultCronMinute
            objJob.CronHour = objJobManager.GetDefaultCronHour
            objJob.CronDayOfMonth = objJobManager.GetDefaultCronDayOfMonth
            objJob.CronMonth = objJobManager.GetDefaultCronMonth
            objJob.CronDayOfWeek = objJobManager.GetDefaultCronDayOfWeek
            objJob.CronYear = objJobManager.GetDefaultCronYear
            objJob.TimeZoneID = WC_AssociationInfoManager.GetTimeZoneID
            objJob.DisplayType = objJobManager.GetDefaultDisplayType
            objJob.SQL = ""
            objJob.User = WC_UserManager.GetUserByUserNum(WC_ApplicationManager.ApplicationInstance.WC_UserNum) 'add this to get user name
            ' The job's email defaults to the email of the current user's record, which is loaded
            ' on the line above.
            objJob.Email = objJob.User.Email

            ' Each current value of each parameter becomes one job parameter value with
            ' UseRelativeDates set to True. For example, 2 parameters holding 1 and 3 current
            ' values give 4 entries.
            For Each objParameter As WC_ReportParameter In objReportVM.Parameters
                For Each objNewParameterValue As WC_ReportParameterValue In objParameter.ParameterCurrentValues
                    Dim objNewJobReportParamValue As New WC_Job_ReportParamValue
                    objNewJobReportParamValue.ReportParameterValue = objNewParameterValue
                    objNewJobReportParamValue.ReportParameterValue.UseRelativeDates = True
                    objJob.ReportParamValues.Add(objNewJobReportParamValue)
                Next
            Next
            ' The editor is opened with objJob.JobID as it stands after Insert. The report window
            ' is then minimized so the editor is in front.
            objJobManager.Insert(objJob)
            mobj_WPFApplicationWindow.WPF_Commands.ReportScheduler_EditScheduledReport(objJob.JobID)
            Window.GetWindow(Me).WindowState = WindowState.Minimized
            crReportViewer.Focusable = True
            crReportViewer.Focus()
        End If
    End Sub

    Private Sub lnkRefreshReport_Click(sender As Object, e As RoutedEventArgs) Handles lnkRefreshReport.Click
        If TypeOf DataContext Is WC_ReportViewModel Then
            Dim objVM As WC_ReportViewModel = DataContext
            ' mobol_InitalLoadComplete is already True, so this reload follows the refresh path in
            ' BW1_Completed.
            InitializeReport(objVM)
            crReportViewer.Focusable = True
            crReportViewer.Focus()
        End If
    End Sub

#End Region

#Region " Functions to Print or Show Report "
    Private Sub btnAcceptParaneters_Click(sender As Object, e As RoutedEventArgs) Handles btnAcceptParaneters.Click
        If TypeOf DataContext Is WC_ReportViewModel Then
            Dim objVM As WC_ReportViewModel = DataContext
            ' The user's input is applied through the view model's command before the report is
            ' shown or printed.
            objVM.ApplyUserInputParametersCommand.Execute(Nothing)
            ShowOrPrintReport()
        End If
    End Sub

    ''' <summary>
    ''' With PrintDirectly set, the report is printed and its window closed. Otherwise the report
    ''' becomes the viewer's source and the viewer grid is shown. The parameter grid is hidden in
    ''' both cases.
    ''' </summary>
    Private Sub ShowOrPrintReport()
        If TypeOf DataContext Is WC_ReportViewModel Then
            Dim objVM As WC_ReportViewModel = DataContext
            If objVM.PrintDirectly Then
                PrintReport()
                If Window.GetWindow(Me) IsNot Nothing Then
                    Window.GetWindow(Me).Close()
                End If
            Else
                crReportViewer.ViewerCore.ReportSource = objVM.Report
                grdReportViewer.Visibility = Visibility.Visible
                ' This uses a new WC_ProductLicenseManager rather than the main window's. Without
                ' the job scheduler, the schedule link is hidden.
                Dim objProductLicenseManager As New WC_ProductLicenseManager
                If objProductLicenseManager.HasJobScheduler = False Then
                    lnkScheduleReport.Visibility = Visibility.Collapsed
                End If
            End If
            grdParameters.Visibility = Visibility.Collapsed
            crReportViewer.Focusable = True
            crReportViewer.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The report's print options seed new printer and page settings, which are passed to both
    ''' dialogs. Only when both dialogs return OK are the user's choices copied back into the report
    ''' and the report printed. Cancelling either dialog prints nothing.
    ''' </summary>
    Private Sub PrintReport()
        If TypeOf DataContext Is WC_ReportViewModel Then
            Dim objVM As WC_ReportViewModel = DataContext
            Dim objViewerCore As ViewerCore = crReportViewer.ViewerCore
            Dim pageNumber As Integer = crReportViewer.ViewerCore.ActiveViewIndex
            Dim dlgPageSetup As New System.Windows.Forms.PageSetupDialog
            Dim dlgPrint As New System.Windows.Forms.PrintDialog
            Dim objPrinter As New System.Drawing.Printing.PrinterSettings
            Dim objPage As New System.Drawing.Printing.PageSettings

            objVM.Report.PrintOptions.CopyTo(objPrinter, objPage)
            dlgPageSetup.PageSettings = objPage
            dlgPrint.PrinterSettings = objPrinter

            dlgPageSetup.AllowMargins = True
            dlgPageSetup.AllowOrientation = True
            dlgPageSetup.AllowPaper = True
            dlgPageSetup.AllowPrinter = True
            dlgPageSetup.PrinterSettings = objPrinter
            dlgPageSetup.PageSettings = objPage

            Dim intSetupResult As System.Windows.Forms.DialogResult = dlgPageSetup.ShowDialog
            If intSetupResult = System.Windows.Forms.DialogResult.OK Then
                ' Lets the user pick a page range in the print dialog.
                dlgPrint.AllowSomePages = True
                Dim intPrintResult As System.Windows.Forms.DialogResult = dlgPrint.ShowDialog
                If intPrintResult = System.Windows.Forms.DialogResult.OK Then
                    objVM.Report.PrintOptions.CopyFrom(dlgPrint.PrinterSettings, dlgPageSetup.PageSettings)
                    objVM.Report.PrintToPrinter(dlgPrint.PrinterSettings, dlgPageSetup.PageSettings, False)
                End If
            End If
        End If
    End Sub
#End Region

#Region " Current Value Control Click Events "
    ''' <summary>
    ''' Clicking a value control selects the parameter row it belongs to in the list. This happens
    ''' only when the control's DataContext is a WC_ReportParameter.
    ''' </summary>
    Private Sub CurrentValueControl_Click(ByVal sender As Object, e As System.Windows.Input.MouseEventArgs)
        If CType(sender, Control).DataContext IsNot Nothing AndAlso TypeOf CType(sender, Control).DataContext Is WC_ReportParameter Then
            lsvParameters.SelectedItem = CType(CType(sender, Control).DataContext, WC_ReportParameter)
        End If
    End Sub
#End Region

#Region " Current Value Control Functions "
    ''' <summary>
    ''' This and the next three handlers forward to view model commands with no argument, and do
    ''' nothing when DataContext is not a WC_ReportViewModel.
    ''' </summary>
    Private Sub AddCurrentValue_Discrete(ByVal Sender As Object, ByVal e As RoutedEventArgs)
        If TypeOf DataContext Is WC_ReportViewModel Then
            Dim objReportVM As WC_ReportViewModel = DataContext
            objReportVM.AddCurrentValueCommand_Discrete.Execute(Nothing)
        End If
    End Sub

    Private Sub AddCurrentValue_Range(ByVal Sender As Object, ByVal e As RoutedEventArgs)
        If TypeOf DataContext Is WC_ReportViewModel Then
            Dim objReportVM As WC_ReportViewModel = DataContext
            objReportVM.AddCurrentValueCommand_Range.Execute(Nothing)
        End If
    End Sub

    Private Sub RemoveCurrentValue(ByVal Sender As Object, ByVal e As RoutedEventArgs)
        If TypeOf DataContext Is WC_ReportViewModel Then
            Dim objReportVM As WC_ReportViewModel = DataContext
            objReportVM.RemoveCurrentValueCommand.Execute(Nothing)
        End If
    End Sub

    Private Sub lnkHelpLink_Click(ByVal Sender As Object, ByVal e As MouseButtonEventArgs) Handles imgHelp.MouseDown
        If TypeOf DataContext Is WC_ReportViewModel Then
            Dim objReportVM As WC_ReportViewModel = DataContext
            objReportVM.LaunchHelpWebPageCommand.Execute(Nothing)
        End If
    End Sub
#End Region

#Region " Sizing Functions "
    ''' <summary>
    ''' Column widths are recomputed whenever the list's size changes.
    ''' </summary>
    Private Sub lsvParameter_Resize(sender As Object, e As RoutedEventArgs) Handles lsvParameters.SizeChanged
        SizeColumns()
    End Sub

    ''' <summary>
    ''' Splits the list width, minus 40, between the visible columns. For example, with an
    ''' ActualWidth of 840 and 4 columns, the usable width is 800. With no multi-value parameters,
    ''' the count drops to 2, giving two columns of 400 each, and the current-values and button
    ''' columns get width 0. Otherwise the count drops to 3, giving (800 − 130) / 3 ≈ 223.3 for each
    ''' column, plus a fixed 130 for the button column. Any exception, such as an unexpected
    ''' DataContext type, is swallowed.
    ''' </summary>
    Public Sub SizeColumns()
        Try
            If TypeOf lsvParameters.View Is GridView Then
                Dim gridView As GridView = TryCast(lsvParameters.View, GridView)
                If gridView Is Nothing OrElse gridView.Columns.Count < 1 Then Return

                Dim intColumnsCount As Integer = gridView.Columns.Count
                Dim objReportVM As WC_ReportViewModel = DataContext

                Dim dblTotalWidth As Double = lsvParameters.ActualWidth - 40
                Dim dblEmptyColumnWidths As Double = 0

                If objReportVM.ParametersNeedingUserValuesContainAllowMultipleValueParameters = False Then
                    ' Collapsing the header hides the current-values heading, along with zeroing
                    ' that column's width.
                    CType(colCurrentValuesColumn.Header, WC_GridViewColumnHeader).Visibility = Visibility.Collapsed
                    intColumnsCount = intColumnsCount - 2
                    Dim dblEachColumnWidth As Double = dblTotalWidth / intColumnsCount
                    colParamNameColumn.Width = dblEachColumnWidth
                    colProposedValuesColumn.Width = dblEachColumnWidth
                    colCurrentValuesColumn.Width = 0
                    colAddRemoveButtonColumn.Width = 0
                Else

                    intColumnsCount = intColumnsCount - 1
                    Dim dblEachColumnWidth As Double = (dblTotalWidth - 130) / intColumnsCount
                    colParamNameColumn.Width = dblEachColumnWidth
                    colProposedValuesColumn.Width = dblEachColumnWidth
                    colCurrentValuesColumn.Width = dblEachColumnWidth
                    colAddRemoveButtonColumn.Width = 130
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region " JOB / User Selection Logic "
    ''' <summary>
    ''' When the job's email is blank or whitespace after a selection change, it is filled from the
    ''' email of the user whose number is on the job. Errors are shown through the main window's
    ''' message display.
    ''' </summary>
    Private Sub WC_ComboBox_SelectionChanged(sender As Object, e As SelectionChangedEventArgs)
        Try
            If DataContext IsNot Nothing Then
                Dim objReportVM As WC_ReportViewModel = DataContext
                If objReportVM.Job IsNot Nothing Then
                    If objReportVM.Job.Email.Trim = "" Then
                        Dim objUserManager As New WC_UserManager
                        objReportVM.Job.Email = objUserManager.GetUser(objReportVM.Job.UserNum).Email
                    End If
                End If
            End If
        Catch ex As Exception
            mobj_WPFApplicationWindow.WC_WPFDisplayMessage.DisplayErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A non-blank profile email is appended to the job's email with a ";" separator. For example,
    ''' an existing A plus a profile email B gives A;B, and a blank existing value gives just B.
    ''' </summary>
    Private Sub btnProfileLookup_Click(sender As Object, e As EventArgs) Handles btnProfileLookup.Click
        If DataContext IsNot Nothing Then
            Dim objReportVM As WC_ReportViewModel = DataContext
            If objReportVM.Job IsNot Nothing Then
                Dim objProfile As WC_Profile = mobj_WPFApplicationWindow.WPF_Commands.Profile_LookUpProfile
                If objProfile.Email.Trim <> "" Then
                    If objReportVM.Job.Email.Trim <> "" Then
                        objReportVM.Job.Email = objReportVM.Job.Email & ";" & objProfile.Email.Trim
                    Else
                        objReportVM.Job.Email = objProfile.Email.Trim
                    End If
                End If
            End If
        End If
    End Sub

#End Region

End Class
