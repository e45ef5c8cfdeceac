' Runs the login window: on load it reconciles display scaling with a marker file beside the
' executable, gathers association info and utilities, refreshes dependency files, and builds the
' view model. The view model reads both password boxes through delegates and calls SuccessfulLogin
' back after a successful login. SuccessfulLogin stores the credentials, starts session tracking,
' merges theme resources, builds the main window and its view model, makes the new window the
' application's main window and shows it, then closes the window that was main before. The
' password-changed handlers keep the watermarks in step and notify the view model of license key
' edits.
Imports System.Windows

Imports ElsaRo
Imports WelviNo
Imports BelreNo
Imports BeltaNo
Imports System.IO
Imports Telerik.Windows.Controls


Partial Public Class LoginWindow
    Inherits WC_Window

#Region "properties"

    ''' <summary>
    ''' Assigned in Window_Loaded; NewLicenseKeyPasswordBox_OnPasswordChanged calls into it.
    ''' </summary>
    Private Property _vm As LoginWindowViewModel

#End Region

    Public Sub New()

        InitializeComponent()
    End Sub

    Private Sub Window_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        ' At 125% display scaling the device transform is 1.25 by 1.25, so the determinant is
        ' 1.5625; at 100% it is exactly 1.
        Dim ScalingFactor As Double = GetScalingFactor()
        Dim filePath = AppDomain.CurrentDomain.BaseDirectory + "\WC_AutoScaleDimensions.txt"
        Dim scalingFile As New FileInfo(filePath)
        ' The toggle runs only when the marker file disagrees with the display: a scaled display
        ' with no file, or an unscaled display that still has one; otherwise nothing changes.
        If ScalingFactor > 1 AndAlso Not scalingFile.Exists Then
            WC_WPFCommands.Scaling_EnableOrDisableScalingFromLogin()
        ElseIf ScalingFactor = 1 AndAlso scalingFile.Exists Then
            WC_WPFCommands.Scaling_EnableOrDisableScalingFromLogin()
        End If

        Dim _currentAssociationInfo As WC_AssociationInfo

        ' A failure here or in the next block is shown to the user but does not stop loading; the
        ' local then stays Nothing and is passed to the view model that way.
        Try
            _currentAssociationInfo = WC_WPFCommonDataManager.AssociationInfoManager.GetAssociationInfo()
        Catch ex As Exception
            WC_WPFDisplayMessage.DisplayErrorMessage(ex, "")
        End Try

        Dim _corpUtilities As WC_WelraNoUtilities
        Try
            _corpUtilities = New WC_WelraNoUtilities()
        Catch ex As Exception
            WC_WPFDisplayMessage.DisplayErrorMessage(ex, "")
        End Try

        ' Dependency files are refreshed before the view model is built.
        Dim belbenixDependencyFileDownload As New WC_DependencyFileDownload()
        belbenixDependencyFileDownload.UpdateBelbenixStartFileIfNecessary()
        belbenixDependencyFileDownload.UpdateBelbenixDependencyXceedFilesIfNecessary()
        Try
            ' The passwords are passed as functions, so the view model reads the current box
            ' contents whenever it needs them. The last delegate sends a successful login to
            ' SuccessfulLogin with both optional flags False.
            _vm = New LoginWindowViewModel(WC_ApplicationManager.ApplicationInstance.WC_Corp_ProfileID, WC_WelraNoUtilities.IsInternalCorpDatabase, _corpUtilities,
                                           _currentAssociationInfo, Function() PasswordBox.Password, Function() NewLicenseKeyPasswordBox.Password,
                                           Sub(v As LoginWindowViewModel.VersionEnum) SuccessfulLogin(v, False, False))
            DataContext = _vm
            UsernameTextBox.Focus()
        Catch ex As Exception
            WC_WPFDisplayMessage.DisplayErrorMessage(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' With usesIdentityServerUI True the typed username and password are not copied to the
    ''' application instance; with useLiteMode True a lite container window is shown instead of the
    ''' main window.
    ''' </summary>
    Public Sub SuccessfulLogin(version As LoginWindowViewModel.VersionEnum, Optional usesIdentityServerUI As Boolean = False, Optional useLiteMode As Boolean = False)

        WC_WPFApplicationHelper.DoEvents()

        Dim _vm = DirectCast(DataContext, LoginWindowViewModel)

        If usesIdentityServerUI = False Then
            WC_ApplicationManager.ApplicationInstance.WC_Username = UsernameTextBox.Text
            WC_ApplicationManager.ApplicationInstance.WC_Password = PasswordBox.Password
        End If

        Dim belbenixFileVersion = ""
        Dim belbenixStartFileVersion = ""
        ' Matches a "-updater" argument case-insensitively so the session can be tagged as
        ' launched by the updater.
        Dim launchedFromUpdater = Environment.GetCommandLineArgs().Any(Function(x) x.Equals("-updater", StringComparison.CurrentCultureIgnoreCase))

        ' If either version lookup fails, both keep their empty-string defaults and session
        ' tracking still uses them.
        Try

            belbenixFileVersion = WC_WPFApplicationHelper.GetSelvaTixFileVersion()
            belbenixStartFileVersion = WC_WPFApplicationHelper.GetBelviLinFileVersion()
        Catch

        End Try


        If Not WC_DotNetFrameworkHelper.IsFramework4_5_2Installed Then
            WC_WPFApplicationHelper.ShowDialog(New ucDialog_DotNet46NotifyPrompt(), 250, 520, "Important Notice", 0, 0, ResizeMode.NoResize, Nothing, SizeToContent.Manual)
        End If

        ' The returned ID is needed to attach the updater tag below.
        Dim sessionAuthenticationID = WC_WPFCommonDataManager.WC_SessionManager.InitializeUserSessionTracking(WC_ApplicationManager.ApplicationInstance.WC_UserNum, Environment.MachineName, Environment.OSVersion.VersionString, belbenixFileVersion, belbenixStartFileVersion)

        If launchedFromUpdater Then

            WC_WPFCommonDataManager.WC_SessionManager.AddUserFormSessionTrackingData(sessionAuthenticationID, "LaunchedByUpdater")

        End If

        Dim mainWin As Window

        ' Merged before the main window is constructed, so resources it looks up while being built
        ' are already present.
        Dim Bootstrap As ResourceDictionary = New ResourceDictionary()
        Bootstrap.Source = New Uri("/Resources/Themes/Flat/ApplicationResources.xaml", UriKind.Relative)
        System.Windows.Application.Current.Resources.MergedDictionaries.Add(Bootstrap)

        mainWin = New MainWindow()
        Dim _mainVM = New MainWindowViewModel()
        _mainVM.Version = version.ToString
        Dim currentAssociationInfo = WC_WPFCommonDataManager.AssociationInfoManager.GetAssociationInfo()
        ' With no association info, the main view model keeps its defaults: no organization name,
        ' vertical type 0, not internal.
        If currentAssociationInfo IsNot Nothing Then
            _mainVM.OrgName = currentAssociationInfo.OrgName
            _mainVM.AssociationVerticalTypeId = currentAssociationInfo.AssociationVerticalTypeId
            _mainVM.IsInternalDatabase = WC_WelraNoUtilities.IsInternalCorpDatabase
        End If

        mainWin.DataContext = _mainVM

        ' Captures the current main window before it is replaced, so it can be closed at the end.
        Dim temp = Application.Current.MainWindow
        ' Beta logins email a notice to the user's address when it is valid; any failure is
        ' swallowed so that login continues.
        If version = LoginWindowViewModel.VersionEnum.Beta Then
            Try
                Dim emailUtility As New WC_EmailUtilities()
                If WC_EmailUtilities.IsValidEmail(WC_ApplicationManager.ApplicationInstance.WC_Email) Then
                    emailUtility.SendEmail("betanotifications@company.example", "Beta Notifications", WC_ApplicationManager.ApplicationInstance.WC_Email, WC_ApplicationManager.ApplicationInstance.WC_FullName, "Beta Login - " & WC_WPFCommonDataManager.AssociationInfoManager.GetAssociationInfo().OrgName, "Beta Login Trigger", False, "", "", "", "")
                End If
            Catch ex As Exception
            End Try
        End If

        Dim productLicenseManager As New BelreNo.WC_ProductLicenseManager()
        If productLicenseManager.HasSyvaTixCore Then
            ' Owners of the core license see "Core" added to the window title.
            mainWin.Title = mainWin.Title.Replace("BelbeNix Connect", "BelbeNix Connect Core")
        End If

        ' In lite mode this assignment is replaced by the lite container below, so the main window
        ' is built but not shown.
        Application.Current.MainWindow = mainWin

        WC_WPFCommands.Message_BelbeNixInvoiceMessageDisplay()

        If useLiteMode Then
            WC_WPFCommonDataManager.AtlasLite = True
            Dim helpWindow As New winAtlasLiteContainer()
            Application.Current.MainWindow = helpWindow
            helpWindow.Show()
        Else
            WC_WPFCommonDataManager.AtlasLite = False
            mainWin.Show()
            mainWin.Focus()
        End If

        ' Closed last, after the replacement has become the main window and is showing.
        temp.Close()

    End Sub

    Private Sub PasswordBox_OnPasswordChanged(sender As Object, e As RoutedEventArgs)
        PasswordBoxWatermark.Visibility = If(String.IsNullOrEmpty(PasswordBox.Password), Visibility.Visible, Visibility.Collapsed)
    End Sub

    Private Sub NewLicenseKeyPasswordBox_OnPasswordChanged(sender As Object, e As RoutedEventArgs)
        NewLicenseKeyWatermark.Visibility = If(String.IsNullOrEmpty(NewLicenseKeyPasswordBox.Password), Visibility.Visible, Visibility.Collapsed)
        ' The view model reads the key only through its delegate, so it has to be told explicitly
        ' when the key changes.
        _vm.NotifyNewLicenseKeyUpdated()
    End Sub

    Private Sub UsernameTextBox_OnGotFocus(sender As Object, e As RoutedEventArgs)
        ' Selecting all on focus lets the user overwrite the previous username just by typing.
        Dim textBox = DirectCast(sender, WC_TextBox)
        textBox.SelectAll()

    End Sub

    Private Function GetScalingFactor() As Double
        ' Uses the device transform of the current main window.
        Return PresentationSource.FromVisual(Application.Current.MainWindow).CompositionTarget.TransformToDevice.Determinant
    End Function

End Class
