' Backs a WPF login window with bindable state for signing in, switching the license key and
' switching the release channel, plus relay commands the view binds to. The constructor reads the
' current key from the application instance, the channel and code from Version.txt beside the
' executable and, when a utilities object is given, the related license keys. It then copies these
' into the New* properties so the Can* flags start false. The password and license-key text come
' from delegates into the view rather than bindings. A successful login passes the chosen channel
' to the caller's callback, and license and channel changes write a file and then close the main
' window to restart.
Imports System.Collections.ObjectModel
Imports System.Windows
Imports BelreNo
Imports WelviNo
Imports ElsaRo
Public Class LoginWindowViewModel
    Inherits WC_ViewModelBase

    ''' <summary>
    ''' Release channels. The names, through ToString, form the first field of Version.txt and are
    ''' what the constructor looks for when reading it back.
    ''' </summary>
    Public Enum VersionEnum
        Release = 0
        Beta = 1
        Alpha = 2
    End Enum

    ''' <summary>
    ''' Folder of the running executable. Version.txt and the restart launcher are both resolved
    ''' against it.
    ''' </summary>
    Private Property _baseStartupPath As String
    Private Property _codePath As String

    Private Property _corpUtils As WC_WelraNoUtilities
    ''' <summary>
    ''' Delegates into the view that return the current password box and license-key box text. Login
    ''' and CanChangeLicense invoke them without a null check, so both must be supplied.
    ''' </summary>
    Private Property _getPasswordTextFunc As Func(Of String)
    Private Property _getLicenseKeyTextFunc As Func(Of String)
    ''' <summary>
    ''' Receives NewVersion once every login check passes. At that point NewVersion equals Version
    ''' unless a debugger is attached.
    ''' </summary>
    Private Property _successfulLoginCallback As Action(Of VersionEnum)

    Private Property _licenseKey As String
    Public Property LicenseKey As String
        Get
            Return _licenseKey
        End Get
        Set(value As String)
            _licenseKey = value
            ' CanChangeLicense compares the typed key against this value, so its notice is raised
            ' here too.
            OnPropertyChanged("LicenseKey")
            OnPropertyChanged("CanChangeLicense")
        End Set
    End Property

    ''' <summary>
    ''' Called by the view when the license-key text changes, because that text is read through a
    ''' delegate and raises no change notice of its own.
    ''' </summary>
    Public Sub NotifyNewLicenseKeyUpdated()
        OnPropertyChanged("CanChangeLicense")
    End Sub


    ''' <summary>
    ''' Keys returned for the corporate profile, or empty when no utilities object was given.
    ''' </summary>
    Public Property LicenseKeys As ObservableCollection(Of WC_NameValueValue)

    Private Property _selectedLicenseKey As WC_NameValueValue
    Public Property SelectedLicenseKey As WC_NameValueValue
        Get
            Return _selectedLicenseKey
        End Get
        Set(value As WC_NameValueValue)
            _selectedLicenseKey = value
            OnPropertyChanged("SelectedLicenseKey")
        End Set
    End Property

    Private Property _newSelectedLicenseKey As WC_NameValueValue
    Public Property NewSelectedLicenseKey As WC_NameValueValue
        Get
            Return _newSelectedLicenseKey
        End Get
        Set(value As WC_NameValueValue)
            _newSelectedLicenseKey = value
            OnPropertyChanged("NewSelectedLicenseKey")
            OnPropertyChanged("CanChangeLicense")
        End Set
    End Property
    Public ReadOnly Property CanChangeLicense As Boolean
        Get
            ' Typed text wins: a non-empty entry that differs from the current key enables the
            ' change, e.g. current "A" and typed "B" give True. Otherwise only a list pick that
            ' differs from the original selection counts, and with no original selection the list
            ' cannot enable it.
            If (Not String.IsNullOrEmpty(_getLicenseKeyTextFunc.Invoke())) And (LicenseKey <> _getLicenseKeyTextFunc.Invoke()) Then Return True
            If IsNothing(SelectedLicenseKey) Then Return False
            Return Not SelectedLicenseKey.Equals(NewSelectedLicenseKey)
        End Get
    End Property

    ''' <summary>
    ''' Channel currently in use as read from Version.txt. NewVersion is the one picked in the view,
    ''' and the two differ only until a change is applied.
    ''' </summary>
    Private Property _version As VersionEnum
    Public Property Version As VersionEnum
        Get
            Return _version
        End Get
        Set(value As VersionEnum)
            _version = value
            OnPropertyChanged("Version")
            OnPropertyChanged("CanEnterVersionCode")
        End Set
    End Property

    Private Property _newVersion As VersionEnum
    Public Property NewVersion As VersionEnum
        Get
            Return _newVersion
        End Get
        Set(value As VersionEnum)
            _newVersion = value
            OnPropertyChanged("NewVersion")
            OnPropertyChanged("CanEnterVersionCode")
            OnPropertyChanged("CanChangeVersion")
        End Set
    End Property

    Private Property _versionCode As String
    Public Property VersionCode As String
        Get
            Return _versionCode
        End Get
        Set(value As String)
            _versionCode = value
            OnPropertyChanged("VersionCode")
        End Set
    End Property

    Private Property _newVersionCode As String
    Public Property NewVersionCode As String
        Get
            Return _newVersionCode
        End Get
        Set(value As String)
            _newVersionCode = value
            OnPropertyChanged("NewVersionCode")
            OnPropertyChanged("CanChangeVersion")
        End Set
    End Property
    Public ReadOnly Property CanEnterVersionCode As Boolean
        Get
            ' A code is requested only when moving to a different, non-Release channel. For
            ' example, Release to Beta gives True, while Beta to Release gives False.
            Return (NewVersion <> Version) And (NewVersion <> VersionEnum.Release)
        End Get
    End Property
    Public ReadOnly Property CanChangeVersion As Boolean
        Get
            ' A change needs a different channel and, unless the target is Release, a non-empty
            ' code. For example, Release to Alpha with an empty code gives False.
            Return (NewVersion <> Version) And ((NewVersion = VersionEnum.Release) Or (Not String.IsNullOrEmpty(NewVersionCode)))
        End Get
    End Property

    ''' <summary>
    ''' Alpha is offered only when the system is internal.
    ''' </summary>
    Public Property VersionList As ObservableCollection(Of VersionEnum)

    Private Property _associationInfo As WC_AssociationInfo
    Public Property AssociationInfo As WC_AssociationInfo
        Get
            Return _associationInfo
        End Get
        Set(value As WC_AssociationInfo)
            _associationInfo = value
            OnPropertyChanged("AssociationInfo")
        End Set
    End Property

    Private Property _isBusy As Boolean
    Public Property IsBusy As Boolean
        Get
            Return _isBusy
        End Get
        Set(value As Boolean)
            _isBusy = value
            OnPropertyChanged("IsBusy")
            OnPropertyChanged("IsNotBusy")
        End Set
    End Property
    Public ReadOnly Property IsNotBusy As Boolean
        Get
            Return Not IsBusy
        End Get
    End Property

    Private Property _username As String
    Public Property Username As String
        Get
            Return _username
        End Get
        Set(value As String)
            _username = value
            OnPropertyChanged("Username")
        End Set
    End Property


    Public Property ToggleAdvancedSettingsCommand As WC_RelayCommand

    Private Property _showAdvanced As Boolean
    Public Property ShowAdvanced As Boolean
        Get
            Return _showAdvanced
        End Get
        Set(value As Boolean)
            _showAdvanced = value
            OnPropertyChanged("ShowAdvanced")
        End Set
    End Property

    Private Property _loginErrorMessage As String
    Public Property LoginErrorMessage As String
        Get
            Return _loginErrorMessage
        End Get
        Set(value As String)
            _loginErrorMessage = value
            OnPropertyChanged("LoginErrorMessage")
        End Set
    End Property
    Private Property _changeLicenseErrorMessage As String
    Public Property ChangeLicenseErrorMessage As String
        Get
            Return _changeLicenseErrorMessage
        End Get
        Set(value As String)
            _changeLicenseErrorMessage = value
            OnPropertyChanged("ChangeLicenseErrorMessage")
        End Set
    End Property


    Private Property _isInternalDatabase As Boolean = False
    Public Property IsInternalDatabase As Boolean
        Get
            Return _isInternalDatabase
        End Get
        Set(value As Boolean)
            _isInternalDatabase = value
            OnPropertyChanged("IsInternalDatabase")
        End Set
    End Property

    Public Property LoginCommand As WC_RelayCommand
    Public Property ChangeLicenseCommand As WC_RelayCommand
    Public Property ChangeVersionCommand As WC_RelayCommand

    Public Property CloseCommand As WC_RelayCommand

    Public Sub New(ByVal corpProfileId As Integer, isInternalSystem As Boolean, ByVal corpUtils As WC_WelraNoUtilities, ByVal assocInfo As WC_AssociationInfo, ByVal getPasswordTextFunc As Func(Of String), ByVal getLicenseKeyTextFunc As Func(Of String), ByVal successfulLoginCallback As Action(Of VersionEnum))
        MyBase.New()

        _corpUtils = corpUtils
        _getPasswordTextFunc = getPasswordTextFunc
        _getLicenseKeyTextFunc = getLicenseKeyTextFunc
        _successfulLoginCallback = successfulLoginCallback
        AssociationInfo = assocInfo
        IsInternalDatabase = isInternalSystem

        _baseStartupPath = IO.Path.GetDirectoryName(Process.GetCurrentProcess().MainModule.FileName)
        _codePath = _baseStartupPath + "\Version.txt"

        LicenseKey = WC_ApplicationManager.ApplicationInstance.LicKey

        ' Defaults that stay in force when Version.txt is missing or names no channel: Release
        ' with an empty code.
        Username = String.Empty
        Version = VersionEnum.Release
        VersionCode = String.Empty
        NewVersionCode = String.Empty

        Dim codeInfo = New IO.FileInfo(_codePath)
        If codeInfo.Exists Then
            Dim fullCodeVersion = IO.File.ReadAllText(_codePath)
            Dim fullCodeVersionLower = fullCodeVersion.ToLower()
            ' Matching is case-insensitive and tests alpha first, so text containing both words
            ' counts as Alpha. Any other text leaves Release.
            If fullCodeVersionLower.Contains("alpha") Then
                Version = VersionEnum.Alpha
            ElseIf fullCodeVersionLower.ToLower().Contains("beta") Then
                Version = VersionEnum.Beta
            End If

            ' The code is the text after the first pipe, e.g. "Beta|abc" gives Beta with code
            ' "abc". Any text after a second pipe is ignored.
            Dim parts = fullCodeVersion.Split("|"c)
            If parts.Length > 1 Then
                VersionCode = parts(1).Trim()
            End If
        End If

        ' Starting the pick equal to the current channel keeps CanEnterVersionCode and
        ' CanChangeVersion false until the user chooses something else.
        NewVersion = Version
        NewVersionCode = String.Empty

        VersionList = New ObservableCollection(Of VersionEnum)
        VersionList.Add(VersionEnum.Release)
        VersionList.Add(VersionEnum.Beta)
        If isInternalSystem Then VersionList.Add(VersionEnum.Alpha)

        If IsNothing(corpUtils) Then
            LicenseKeys = New ObservableCollection(Of WC_NameValueValue)
            SelectedLicenseKey = Nothing
        Else
            ' The current key is matched against each entry's Value2. If none matches,
            ' SelectedLicenseKey stays Nothing and only typed text can enable a license change.
            LicenseKeys = New ObservableCollection(Of WC_NameValueValue)(corpUtils.GetRelatedDatabaseLicenseKeys(corpProfileId))
            SelectedLicenseKey = LicenseKeys.FirstOrDefault(Function(k) CStr(k.Value2) = LicenseKey)
        End If

        NewSelectedLicenseKey = SelectedLicenseKey

        ToggleAdvancedSettingsCommand = New WC_RelayCommand(AddressOf ToggleAdvancedSettings)
        LoginCommand = New WC_RelayCommand(AddressOf Login)
        ChangeLicenseCommand = New WC_RelayCommand(AddressOf ChangeLicense)
        ChangeVersionCommand = New WC_RelayCommand(AddressOf ChangeVersion)
        CloseCommand = New WC_RelayCommand(AddressOf Close)

        ' If the user's home folder holds this file with exactly two pipe-separated fields, user
        ' name then password, a login runs straight from the constructor. Any other field count is
        ' ignored. This comes last because LoginExecute reads the version state and callback set
        ' up above.
        Dim autoLoginFile = Environment.ExpandEnvironmentVariables("%HOMEDRIVE%%HOMEPATH%") + "\belbenix_autologin.txt"
        If IO.File.Exists(autoLoginFile) Then
            Dim autoLoginValues = IO.File.ReadAllText(autoLoginFile).Split("|"c)
            If (autoLoginValues.Length = 2) Then
                LoginExecute(autoLoginValues(0), autoLoginValues(1))
            End If
        End If
    End Sub

    Private Sub Login()
        ' Queued on the UI dispatcher, so the command handler returns before the login work
        ' begins.
        Application.Current.Dispatcher.BeginInvoke(Sub() LoginAsync())
    End Sub

    Private Sub LoginAsync()
        IsBusy = True
        ' The password is read from the view at the moment the login runs.
        LoginExecute(Username, _getPasswordTextFunc.Invoke())
    End Sub


    ''' <summary>
    ''' Runs the checks in order: credentials, then an unapplied channel pick, then the server check
    ''' of the code for Alpha or Beta, then dependency updates. Each failure sets LoginErrorMessage
    ''' and leaves through Exit Try, and exceptions become the message as well. In every case IsBusy
    ''' is cleared after the block, and only a full pass reaches the callback.
    ''' </summary>
    Private Sub LoginExecute(uname As String, password As String)
        IsBusy = True
        Try
            LoginErrorMessage = String.Empty

            ' Null or empty input becomes an empty string and other input is trimmed, so " bob "
            ' signs in as "bob". The trimmed name is written back to Username.
            Username = If(String.IsNullOrEmpty(uname), String.Empty, uname.Trim())
            password = If(String.IsNullOrEmpty(password), String.Empty, password.Trim())
            NewVersionCode = If(String.IsNullOrEmpty(NewVersionCode), String.Empty, NewVersionCode.Trim())

            If Not WC_UserManager.IsValidUser(Username, password, WC_ApplicationManager.ApplicationInstance) Then
                LoginErrorMessage = "The username or password entered is not valid"
                Exit Try
            End If

            ' A channel picked but not yet applied with the version command blocks login. Under a
            ' debugger the pick is allowed and is handed straight to the callback.
            If (NewVersion <> Version) And Not Debugger.IsAttached Then
                LoginErrorMessage = "You have changed the version selection.  Please either change the selection back to " + Version.ToString() + " or click on the 'Update Version' button to apply the version change"
                Exit Try
            End If

            Dim wsClient = WC_ApplicationManager.ApplicationInstance.WCInternalService()
            ' Release needs no code and stays valid. Alpha and Beta are checked against the stored
            ' VersionCode from Version.txt, not the newly typed code.
            Dim validVersionCode = True
            If Version = VersionEnum.Alpha Then
                validVersionCode = wsClient.CheckSyvaTixVersionAccess("evrator_request", ws_WCInternalService.SyvaTixWPFVersion.Alpha, VersionCode)
            ElseIf Version = VersionEnum.Beta Then
                validVersionCode = wsClient.CheckSyvaTixVersionAccess("evrator_request", ws_WCInternalService.SyvaTixWPFVersion.Beta, VersionCode)
            End If
            If Not validVersionCode Then
                LoginErrorMessage = "The version or code entered is not valid"
                Exit Try
            End If

            ' Reached only after every check has passed, and runs before control moves on to the
            ' callback.
            Dim dependencyDl = New WC_DependencyFileDownload()
            dependencyDl.UpdateBelbenixStartFileIfNecessary()
            dependencyDl.UpdateBelbenixDependencyXceedFilesIfNecessary()

            _successfulLoginCallback.Invoke(NewVersion)
        Catch ex As Exception
            LoginErrorMessage = ex.Message
        End Try
        IsBusy = False
    End Sub

    Private Sub ToggleAdvancedSettings()
        ShowAdvanced = Not ShowAdvanced
    End Sub

    ''' <summary>
    ''' Writes the same "Name|code" shape the constructor parses, with a fixed code for Release. The
    ''' StreamWriter replaces any existing content, so the file holds only the new entry.
    ''' </summary>
    Private Sub UpdateVersionFile()
        If Not IO.File.Exists(_codePath) Then
            IO.File.Create(_codePath).Dispose()
        End If
        Using sw = New IO.StreamWriter(_codePath)
            If NewVersion = VersionEnum.Release Then
                sw.Write("Release|OU812")
            Else
                sw.Write(NewVersion.ToString + "|" + NewVersionCode)
            End If
            sw.Close()
        End Using
    End Sub


    ''' <summary>
    ''' Typed text takes priority, and the list entry's Value2 is used only when the text box is
    ''' empty. The key must then pass validation through the utilities object before it is saved.
    ''' </summary>
    Private Sub ChangeLicense()
        IsBusy = True
        Try
            ChangeLicenseErrorMessage = String.Empty

            Dim newLicenseKey = _getLicenseKeyTextFunc.Invoke()
            If (String.IsNullOrEmpty(newLicenseKey) And (Not IsNothing(NewSelectedLicenseKey))) Then
                newLicenseKey = NewSelectedLicenseKey.Value2
            End If
            If String.IsNullOrEmpty(newLicenseKey) Then
                ChangeLicenseErrorMessage = "No license key was provided"
                Exit Try
            End If
            If IsNothing(_corpUtils) Then
                ChangeLicenseErrorMessage = "No connection available to verify license key"
                Exit Try
            End If
            If Not _corpUtils.IsValidLicenseKey(newLicenseKey) Then
                ChangeLicenseErrorMessage = "Invalid license key"
                Exit Try
            End If

            Dim licKeyFile = WC_ApplicationManager.ApplicationInstance.ApplicationFolder.FullName + "\LicKey.txt"
            ' Passing False overwrites any previous key in the file, and the new key is used after
            ' the restart.
            My.Computer.FileSystem.WriteAllText(licKeyFile, newLicenseKey, False)

            NotifyAndRestart("License Key Change", "Belbenix Connect will now restart with the new license key")
        Catch ex As Exception
            ChangeLicenseErrorMessage = ex.Message
        End Try
        IsBusy = False
    End Sub

    Private Sub ChangeVersion()
        ' Nothing happens when the pick equals the current channel. The file is written before the
        ' restart so that the new process reads the new channel.
        If Version <> NewVersion Then
            UpdateVersionFile()
            NotifyAndRestart("Version Change", "Belbenix Connect will now restart in " & CInt(NewVersion) & " mode.")
        End If
    End Sub

    Private Sub NotifyAndRestart(dialogTitle As String, dialogText As String)
        ' Starts the launcher beside the executable and waits until it is idle for input before
        ' closing the main window. Under a debugger only the window closes.
        If Not Debugger.IsAttached Then Process.Start(_baseStartupPath + "\Belbenix_Start.exe").WaitForInputIdle()
        Application.Current.MainWindow.Close()
    End Sub

    Private Sub Close()
        ' Ends the whole application, whereas NotifyAndRestart only closes the main window.
        Application.Current.Shutdown()
    End Sub

End Class
