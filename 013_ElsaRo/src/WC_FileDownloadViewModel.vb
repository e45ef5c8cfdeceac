' Drives a download-then-launch window. The view binds to the commands and properties here, and
' DownloadCommand starts an asynchronous WebClient download of RemoteFileURL into LocalFilePath.
' WebClient progress events update ProgressPercent, and the completion handler may fire
' LaunchCommand. Launching runs on a BackgroundWorker that starts the file directly or, in quiet
' mode, through msiexec or a setup.exe switch, and it can hold that worker until the process exits
' or goes idle. DownloadInProgress and LaunchedFileIsRunning are the shared state that EnableClose
' and EnableCancel are computed from, so changes to them are followed by notifications for the
' dependent properties.
Imports System.ComponentModel
Imports System.Net
Imports System.IO
Imports System.Windows
Public Class WC_FileDownloadViewModel
    Inherits WC_ViewModelBase

    Private mobj_DownloadCommand As WC_RelayCommand
    Private mobj_CancelCommand As WC_RelayCommand
    Private mobj_LaunchCommand As WC_RelayCommand

    ''' <summary>
    ''' A single WebClient is created in the constructor and reused for every download; its event
    ''' handlers are attached in DownloadCommandMethod, not at construction.
    ''' </summary>
    Private mobj_WebClient As WebClient

    Private mstr_RemoteFileURL As String = ""
    Private mstr_LocalFilePath As String = ""
    Private mint_ProgressPercent As Integer = 0

    Private mbol_LaunchAfterDownload As Boolean = False
    Private mbol_LaunchInstallerFileInQuietMode As Boolean = False
    Private mbol_LaunchedFileIsRunning As Boolean = False
    Private mbol_WaitForLaunchedFileToExit As Boolean = False
    Private mbol_WaitForLaunchedFileIdleInput As Boolean = False

    Private mbol_DownloadInProgress As Boolean = False
    Private mbol_EnableWindowClose As Boolean = True
    Private mbol_EnableCancel As Boolean = True
    Private mbol_DownloadComplete As Boolean = True

    Private mstr_KBURL As String = ""

    Private mstr_InfoText As String = ""
    Private mstr_LaunchingFileInfoText As String = "Launching File(s)..."
    Private mstr_DownloadingFileInfoText As String = "Downloading File(s)..."
    Private mstr_Title As String = ""
    Private mbol_EnableDownload As Boolean = True
    Private mstr_DownloadCommandText As String = "Download"

    ''' <summary>
    ''' Holds the text actually shown to the user. It is switched between InfoText,
    ''' DownloadingFileInfoText and LaunchingFileInfoText as the phase changes, and the
    ''' DisplayInfoText getter falls back to InfoText when it is blank.
    ''' </summary>
    Private mstr_DisplayInfoText As String = ""

    Private mbol_CloseApplicationOnCompletetion As Boolean = False

    Public Property Title() As String
        Get
            Return Me.mstr_Title
        End Get
        Set(ByVal value As String)
            Me.mstr_Title = value
            OnPropertyChanged("Title")
        End Set
    End Property

    Public ReadOnly Property DownloadCommand() As WC_RelayCommand
        Get
            If Me.mobj_DownloadCommand Is Nothing Then
                ' Commands are built lazily on first read, so every binding gets the same
                ' instance; because CanDownload always returns True, the command itself never
                ' disables the button.
                Me.mobj_DownloadCommand = New WC_RelayCommand(Sub(param) Me.DownloadCommandMethod(), Function(param) Me.CanDownload)
            End If
            Return Me.mobj_DownloadCommand
        End Get
    End Property
    Public ReadOnly Property CancelCommand() As WC_RelayCommand
        Get
            If Me.mobj_CancelCommand Is Nothing Then
                Me.mobj_CancelCommand = New WC_RelayCommand(Sub(param) Me.CancelCommandMethod(), Function(param) Me.CanCancel)
            End If
            Return Me.mobj_CancelCommand
        End Get
    End Property
    Public ReadOnly Property LaunchCommand() As WC_RelayCommand
        Get
            If Me.mobj_LaunchCommand Is Nothing Then
                Me.mobj_LaunchCommand = New WC_RelayCommand(Sub(param) Me.LaunchCommandMethod(), Function(param) Me.CanLaunch)
            End If
            Return Me.mobj_LaunchCommand
        End Get
    End Property
    Public Property RemoteFileURL() As String
        Get
            Return Me.mstr_RemoteFileURL
        End Get
        Set(ByVal value As String)
            Me.mstr_RemoteFileURL = value
            OnPropertyChanged("RemoteFileURL")
        End Set
    End Property

    Public Property LocalFilePath() As String
        Get
            Return Me.mstr_LocalFilePath
        End Get
        Set(value As String)
            Me.mstr_LocalFilePath = value
            OnPropertyChanged("LocalFilePath")
            ' LocalFileShortName is derived from this path, so its binding must be told to refresh
            ' as well.
            OnPropertyChanged("LocalFileShortName")
        End Set
    End Property

    Public ReadOnly Property LocalFileShortName As String
        Get
            ' For example, a path of C:\Temp\App.msi yields App.msi, and an empty path yields an
            ' empty name.
            Return IO.Path.GetFileName(Me.mstr_LocalFilePath)
        End Get
    End Property

    Public ReadOnly Property DownloadInProgress() As Boolean
        Get
            Return Me.mbol_DownloadInProgress
        End Get
    End Property
    Public ReadOnly Property EnableClose() As Boolean
        Get
            ' Closing is allowed only while neither a download nor a launch is running; the
            ' download paths raise EnableClose after changing the download flag.
            Return Not Me.mbol_DownloadInProgress And Not mbol_LaunchedFileIsRunning
        End Get
    End Property
    Public Property KBURL() As String
        Get
            Return Me.mstr_KBURL
        End Get
        Set(ByVal value As String)
            Me.mstr_KBURL = value
            OnPropertyChanged("KBURL")
            OnPropertyChanged("HasKBArticle")
        End Set
    End Property

    Public ReadOnly Property HasKBArticle() As Boolean
        Get
            ' Both Nothing and an empty string mean there is no article link to show.
            If String.IsNullOrEmpty(Me.mstr_KBURL) Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    Public ReadOnly Property DisplayInfoText As String
        Get
            ' A blank or whitespace-only display text is replaced by InfoText and cached. Once
            ' cached, it stays until a download or launch overwrites the field with its own
            ' message.
            If Me.mstr_DisplayInfoText.Trim = "" Then
                Me.mstr_DisplayInfoText = Me.mstr_InfoText
            End If
            Return mstr_DisplayInfoText
        End Get
    End Property

    Public Property InfoText() As String
        Get
            Return Me.mstr_InfoText
        End Get
        Set(ByVal value As String)
            Me.mstr_InfoText = value
            OnPropertyChanged("InfoText")
            ' Raising DisplayInfoText only makes the binding re-read the getter, and the getter
            ' shows the new InfoText only while the cached display text is blank.
            OnPropertyChanged("DisplayInfoText")
        End Set
    End Property
    Public Property LaunchingFileInfoText() As String
        Get
            Return Me.mstr_LaunchingFileInfoText
        End Get
        Set(ByVal value As String)
            Me.mstr_LaunchingFileInfoText = value
            OnPropertyChanged("LaunchingFileInfoText")
            ' The notification alone does not change what is displayed; the new wording appears
            ' the next time LaunchCommandMethod copies it into the display text.
            OnPropertyChanged("DisplayInfoText")
        End Set
    End Property
    Public Property DownloadingFileInfoText() As String
        Get
            Return Me.mstr_DownloadingFileInfoText
        End Get
        Set(ByVal value As String)
            Me.mstr_DownloadingFileInfoText = value
            OnPropertyChanged("DownloadingFileInfoText")
            OnPropertyChanged("DisplayInfoText")
        End Set
    End Property
    Public ReadOnly Property ProgressPercent() As Integer
        Get
            Return Me.mint_ProgressPercent
        End Get
    End Property

    Public Property LaunchAfterDownload() As Boolean
        Get
            Return Me.mbol_LaunchAfterDownload
        End Get
        Set(value As Boolean)
            Me.mbol_LaunchAfterDownload = value
            OnPropertyChanged("LaunchAfterDownload")
        End Set
    End Property

    Public Property LaunchInstallerFileInQuietMode() As Boolean
        Get
            Return Me.mbol_LaunchInstallerFileInQuietMode
        End Get
        Set(value As Boolean)
            Me.mbol_LaunchInstallerFileInQuietMode = value
            OnPropertyChanged("LaunchInstallerFileInQuietMode")
        End Set
    End Property

    Public Property WaitForLaunchedFileToExit() As Boolean
        Get
            Return Me.mbol_WaitForLaunchedFileToExit
        End Get
        Set(value As Boolean)
            Me.mbol_WaitForLaunchedFileToExit = value
            OnPropertyChanged("WaitForLaunchedFileToExit")
        End Set
    End Property

    Public Property WaitForLaunchedFileIdleInput() As Boolean
        Get
            Return Me.mbol_WaitForLaunchedFileIdleInput
        End Get
        Set(value As Boolean)
            Me.mbol_WaitForLaunchedFileIdleInput = value
            OnPropertyChanged("WaitForLaunchedFileIdleInput")
        End Set
    End Property

    Public ReadOnly Property LaunchedFileIsRunning() As Boolean
        Get
            Return Me.mbol_LaunchedFileIsRunning
        End Get
    End Property

    Public Property EnableWindowClose() As Boolean
        Get
            Return Me.mbol_EnableWindowClose
        End Get
        Set(value As Boolean)
            Me.mbol_EnableWindowClose = value
            OnPropertyChanged("EnableWindowClose")
        End Set
    End Property
    Public Property EnableCancel() As Boolean
        Get
            ' Cancel is offered only during a download and never while a launch is running, and
            ' even then only if the stored setting allows it. For example, with a download
            ' running, no launch and the setter given False, the result is False.
            If mbol_LaunchedFileIsRunning Then
                Return False
            ElseIf Me.mbol_DownloadInProgress Then
                Return Me.mbol_EnableCancel
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Me.mbol_EnableCancel = value
            OnPropertyChanged("EnableCancel")
        End Set
    End Property
    Public Property EnableDownload() As Boolean
        Get
            ' The stored setting is returned only while a download is running; at any other time
            ' this reports False.
            If Me.mbol_DownloadInProgress Then
                Return Me.mbol_EnableDownload
            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            Me.mbol_EnableDownload = value
            OnPropertyChanged("EnableDownload")
        End Set
    End Property
    Public ReadOnly Property DownloadComplete() As Boolean
        Get
            Return Me.mbol_DownloadComplete
        End Get
    End Property
    Public Property DownloadCommandText() As String
        Get
            Return Me.mstr_DownloadCommandText
        End Get
        Set(ByVal value As String)
            Me.mstr_DownloadCommandText = value
            OnPropertyChanged("DownloadCommandText")
        End Set
    End Property
    Public Property CloseApplicationOnCompletetion() As Boolean
        Get
            Return Me.mbol_CloseApplicationOnCompletetion
        End Get
        Set(ByVal value As Boolean)
            Me.mbol_CloseApplicationOnCompletetion = value
            OnPropertyChanged("CloseApplicationOnCompletetion")
        End Set
    End Property
    Public Sub New()
        Me.mobj_WebClient = New WebClient
        ' In a new instance InfoText is still empty here, so the display text starts blank, and
        ' the getter later picks up whatever InfoText holds by then.
        Me.mstr_DisplayInfoText = Me.InfoText
        OnPropertyChanged("DisplayInfoText")
    End Sub

    Protected Overrides Sub OnDispose()
        ' Detaches the progress handler from the shared WebClient when the view model is disposed.
        RemoveHandler mobj_WebClient.DownloadProgressChanged, AddressOf wc_DownloadProgressChanged
    End Sub
    Private Sub DownloadCommandMethod()
        ' The display switches to the downloading message before the transfer starts, so the user
        ' sees it at once.
        Me.mstr_DisplayInfoText = Me.DownloadingFileInfoText
        OnPropertyChanged("DisplayInfoText")
        AddHandler mobj_WebClient.DownloadProgressChanged, AddressOf wc_DownloadProgressChanged
        AddHandler mobj_WebClient.DownloadFileCompleted, AddressOf wc_DownloadCompleted
        ' The flag is set before the download starts, so EnableClose and EnableCancel already
        ' reflect the running download when the first progress event arrives.
        Me.mbol_DownloadInProgress = True
        OnPropertyChanged("DownloadInProgress")
        OnPropertyChanged("EnableClose")
        ' Returns immediately, and progress and completion arrive later as WebClient events. An
        ' empty or relative RemoteFileURL makes the Uri constructor throw before any download
        ' begins.
        Me.mobj_WebClient.DownloadFileAsync(New Uri(Me.mstr_RemoteFileURL), Me.mstr_LocalFilePath)
    End Sub

    Function CanDownload() As Boolean
        Return True
    End Function
    Public Sub wc_DownloadProgressChanged(sender As Object, e As System.Net.DownloadProgressChangedEventArgs)
        ' Mirrors the WebClient percentage, which runs from 0 to 100, into the bound progress
        ' value.
        mint_ProgressPercent = e.ProgressPercentage
        OnPropertyChanged("ProgressPercent")
    End Sub

    Public Sub wc_DownloadCompleted(sender As Object, e As AsyncCompletedEventArgs)
        ' Completion forces the progress to 100 even after a cancel or an error, so the bar always
        ' shows full once the transfer ends.
        mint_ProgressPercent = 100
        Me.mbol_DownloadInProgress = False
        OnPropertyChanged("DownloadInProgress")
        OnPropertyChanged("ProgressPercent")
        OnPropertyChanged("DownloadComplete")
        ' The file is launched only when the user asked for it and the download neither was
        ' cancelled nor failed. Execute calls LaunchCommandMethod directly, without consulting
        ' CanLaunch.
        If LaunchAfterDownload AndAlso Not e.Cancelled AndAlso e.Error Is Nothing Then
            LaunchCommand.Execute(Nothing)
        End If
        OnPropertyChanged("EnableClose")
    End Sub

    Private Sub CancelCommandMethod()
        If Me.mobj_WebClient IsNot Nothing Then
            ' CancelAsync still raises DownloadFileCompleted with Cancelled set, so
            ' wc_DownloadCompleted runs afterwards and skips the launch.
            Me.mobj_WebClient.CancelAsync()
        End If
        ' The flag is cleared at once, so the window can be closed without waiting for the
        ' completion event.
        Me.mbol_DownloadInProgress = False
        OnPropertyChanged("DownloadInProgress")
        OnPropertyChanged("EnableClose")
    End Sub
    Function CanCancel() As Boolean
        Return True
    End Function

    Private Sub LaunchCommandMethod()
        'BackgroundWorker provides logic to run a method in the background that runs on a seperate thread to prevent
        'UI lockup.
        Dim Worker As New BackgroundWorker
        ' A new worker is created for each launch, and BW1_Completed removes both handlers from it
        ' when it finishes.
        AddHandler Worker.DoWork, AddressOf BW1_DoWork
        AddHandler Worker.RunWorkerCompleted, AddressOf BW1_Completed

        mstr_DisplayInfoText = LaunchingFileInfoText
        OnPropertyChanged("DisplayInfoText")

        ' The flag is set before the worker starts, so EnableCancel reports False for the whole
        ' launch.
        mbol_LaunchedFileIsRunning = True
        OnPropertyChanged("LaunchedFileIsRunning")

        ' The worker was just created, so IsBusy is False here and the launch always starts.
        If Not Worker.IsBusy Then
            Worker.RunWorkerAsync()
        End If
    End Sub
    Function CanLaunch() As Boolean
        Return True
    End Function

    'Routine to execute installer as deligate
    Private Sub BW1_DoWork(sender As Object, e As DoWorkEventArgs)
        ' Quiet mode runs a file named setup.exe (in any case, with surrounding spaces trimmed)
        ' with /s, and hands any other file to msiexec. For example, C:\Dl\Tool.msi becomes
        ' msiexec.exe /i "C:\Dl\Tool.msi" /qn, with the quotes keeping a path with spaces as one
        ' argument.
        If LaunchInstallerFileInQuietMode Then
            '(34) ASCII code for double quote (")
            Dim QuoteChar As String = Chr(34)
            Dim strCmd As String = ""
            Dim strFile As String = "msiexec.exe"
            If Path.GetFileName(LocalFilePath).ToLower.Trim = "setup.exe" Then
                strFile = LocalFilePath
                strCmd = "/s"
            Else
                strCmd = "/i " & QuoteChar & LocalFilePath & QuoteChar & " /qn"
            End If

            Dim psi As New ProcessStartInfo(strFile, strCmd)
            ' The runas verb asks the shell to start the process with elevated rights, which may
            ' prompt the user.
            psi.Verb = "runas"
            ' Waiting for exit takes precedence over waiting for idle input. Both waits block only
            ' the worker thread, so LaunchedFileIsRunning stays True, and Close stays disabled,
            ' until the wait ends.
            If WaitForLaunchedFileToExit Then
                Process.Start(psi).WaitForExit()
            ElseIf WaitForLaunchedFileIdleInput Then
                Process.Start(psi).WaitForInputIdle()
            Else
                Process.Start(psi)
            End If

        Else
            If WaitForLaunchedFileToExit Then
                ' Outside quiet mode the path goes to the shell as is, so a document opens in its
                ' associated application and an executable runs without arguments.
                Process.Start(LocalFilePath).WaitForExit()
            ElseIf WaitForLaunchedFileIdleInput Then
                Process.Start(LocalFilePath).WaitForInputIdle()
            Else
                Process.Start(LocalFilePath)
            End If
        End If
    End Sub

    'This event handler is executed when the startup worker thread is complete.
    Private Sub BW1_Completed(sender As Object, e As RunWorkerCompletedEventArgs)
        ' The running flag is cleared whether or not the launch failed, so Cancel and Close are
        ' re-evaluated either way.
        mbol_LaunchedFileIsRunning = False
        OnPropertyChanged("LaunchedFileIsRunning")
        'Unsubscribe from the events when complete.
        RemoveHandler CType(sender, BackgroundWorker).DoWork, AddressOf BW1_DoWork
        ' Removing both handlers means the finished worker keeps no reference back to this view
        ' model; the worker's error is then rethrown on the completing thread.
        RemoveHandler CType(sender, BackgroundWorker).RunWorkerCompleted, AddressOf BW1_Completed

        'If the background process produced an error, then plug that back into the calling thread so
        'that it will be known. 
        If e.Error IsNot Nothing Then Throw e.Error
    End Sub

End Class
