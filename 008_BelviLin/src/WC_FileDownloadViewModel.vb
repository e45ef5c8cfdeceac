' A view model for a download window that fetches one file over HTTP and then launches it,
' exposing its settings and state as bindable properties that raise change notifications through
' the base class. DownloadCommand stops running processes by name, then starts an asynchronous
' WebClient download to LocalFilePath. The progress handler updates ProgressPercent, and the
' completion handler logs the result and, when LaunchAfterDownload is set, runs LaunchCommand.
' Launching either starts an installer (setup.exe directly, anything else through msiexec) or
' extracts a zip into StartUpPath and starts LocalEXEPath, optionally waiting and then shutting
' the application down. RemoteFileURL and LocalFilePath must be set before downloading, and
' StartUpPath and LocalEXEPath before launching a non-installer file.
Imports System.ComponentModel
Imports BelviLin.WC_ViewModelBase
Imports System.Net
imports Xceed.Zip
imports Xceed.FileSystem
Partial Public Class WC_FileDownloadViewModel
    Inherits WC_ViewModelBase

#Region "Properties/Members - Private"
    ''' <summary>
    ''' Receives every log line the download and launch steps write through AddActivity; it can be
    ''' swapped through the ActivityMontior property.
    ''' </summary>
    Private mobj_Activity As New WC_ActivityMonitor
    ''' <summary>
    ''' A single client is created in the constructor and reused for every download; its event
    ''' handlers are attached in DownloadCommandMethod rather than here.
    ''' </summary>
    Private mobj_WebClient As WebClient
    Private mstr_RemoteFileURL As String = ""
    Private mstr_LocalFilePath As String = ""
    Private mint_ProgressPercent As Integer = 0
    Private mbol_LaunchAfterDownload As Boolean = False
    Private mbol_LaunchInstallerFileInQuietMode As Boolean = False
    Private mbol_IsInstallerFile As Boolean = False
    Private mbol_LaunchedFileIsRunning As Boolean = False
    Private mbol_WaitForLaunchedFileToExit As Boolean = False
    Private mbol_WaitForLaunchedFileIdleInput As Boolean = False
    Private mbol_DownloadInProgress As Boolean = False
    Private mbol_EnableWindowClose As Boolean = True
    Private mbol_EnableCancel As Boolean = True
    ''' <summary>
    ''' Starts True and no member of this class assigns it again; the completion handler only raises
    ''' a notification for it.
    ''' </summary>
    Private mbol_DownloadComplete As Boolean = True
    Private mstr_KBURL As String = ""
    Private mstr_InfoText As String = ""
    Private mstr_LaunchingFileInfoText As String = "Launching File(s)..."
    Private mstr_DownloadingFileInfoText As String = "Downloading File(s)..."
    Private mstr_ExtractingFileInfoText As String = "Extracting File(s)..."
    Private mstr_Title As String = ""
    Private mbol_EnableDownload As Boolean = True
    Private mstr_DownloadCommandText As String = "Download"
    Private mstr_DisplayInfoText As String = ""
    Private mbol_CloseApplicationOnCompletetion As Boolean = False
    ''' <summary>
    ''' Defaults to one day before the moment the view model is constructed.
    ''' </summary>
    Private mdte_UpdateDate As DateTime = DateTime.Now.AddDays(-1)
    Private mstr_WebServiceFullURL As String = ""
    Private mstr_LocalVersion As String = ""
    Private mstr_ServerVersion As String = ""
    Private mstr_StartUpPath As String = ""
    Private mstr_LocalEXEPath As String = ""
    ''' <summary>
    ''' Stored and returned only; the launch path is chosen by IsInstallerFile, not by this value.
    ''' </summary>
    Private mobj_DeploymentType As DeploymentTypeEnum
    Private mobj_DownloadCommand As WC_RelayCommand
    Private mobj_CancelCommand As WC_RelayCommand
    Private mobj_LaunchCommand As WC_RelayCommand
#End Region

#Region "Enums"
    Public Enum DeploymentTypeEnum
        Installer = 0
        RawFile = 1
    End Enum
#End Region

#Region "Properties/Members - Public"
    ''' <summary>
    ''' Setting this raises no change notification, so bindings keep showing the monitor they first
    ''' read.
    ''' </summary>
    Public Property ActivityMontior() As WC_ActivityMonitor
        Get
            Return Me.mobj_Activity
        End Get
        Set(value As WC_ActivityMonitor)
            Me.mobj_Activity = value
        End Set
    End Property

    Public Property DeploymentType() As DeploymentTypeEnum
        Get
            Return Me.mobj_DeploymentType
        End Get
        Set(value As DeploymentTypeEnum)
            Me.mobj_DeploymentType = value
        End Set
    End Property

    Public Property Title() As String
        Get
            Return Me.mstr_Title
        End Get
        Set(value As String)
            Me.mstr_Title = value
            OnPropertyChanged("Title")
        End Set
    End Property

    ''' <summary>
    ''' Created lazily on first read, so every binding gets the same command instance; CanDownload
    ''' always returns True, so the command never disables itself.
    ''' </summary>
    Public ReadOnly Property DownloadCommand As WC_RelayCommand
        Get
            If Me.mobj_DownloadCommand Is Nothing Then
                Me.mobj_DownloadCommand = New WC_RelayCommand(Sub() DownloadCommandMethod(), Function(param) CanDownload())
            End If
            Return Me.mobj_DownloadCommand
        End Get
    End Property
    Public ReadOnly Property CancelCommand As WC_RelayCommand
        Get
            If Me.mobj_CancelCommand Is Nothing Then
                Me.mobj_CancelCommand = New WC_RelayCommand(Sub() CancelCommandMethod(), Function(param) CanCancel())
            End If
            Return Me.mobj_CancelCommand
        End Get
    End Property
    ''' <summary>
    ''' Besides UI bindings, wc_DownloadCompleted executes this same command when
    ''' LaunchAfterDownload is set.
    ''' </summary>
    Public ReadOnly Property LaunchCommand As WC_RelayCommand
        Get
            If Me.mobj_LaunchCommand Is Nothing Then
                Me.mobj_LaunchCommand = New WC_RelayCommand(Sub() LaunchCommandMethod(),
                                                            Function(param) CanLaunch())
            End If
            Return Me.mobj_LaunchCommand
        End Get
    End Property

    Public Property RemoteFileURL As String
        Get
            Return mstr_RemoteFileURL
        End Get
        Set(value As String)
            mstr_RemoteFileURL = value
            OnPropertyChanged("RemoteFileURL")
        End Set
    End Property
    Public Property LocalFilePath As String
        Get
            Return mstr_LocalFilePath
        End Get
        Set(value As String)
            mstr_LocalFilePath = value
            OnPropertyChanged("LocalFilePath")
            ' LocalFileShortName is derived from the path, so it is notified together with it.
            OnPropertyChanged("LocalFileShortName")
        End Set
    End Property

    ''' <summary>
    ''' Returns the text after the last path separator, e.g. "C:\Temp\setup.exe" gives "setup.exe",
    ''' and an empty string while no path is set.
    ''' </summary>
    Public ReadOnly Property LocalFileShortName As String
        Get
            Return System.IO.Path.GetFileName(mstr_LocalFilePath)
        End Get
    End Property
    Public ReadOnly Property DownloadInProgress As Boolean
        Get
            Return mbol_DownloadInProgress
        End Get
    End Property

    ''' <summary>
    ''' True only when no download is running and no launched file is marked running; e.g. during a
    ''' download the first term is False, so the result is False.
    ''' </summary>
    Public ReadOnly Property EnableClose As Boolean
        Get
            Return Not mbol_DownloadInProgress And Not mbol_LaunchedFileIsRunning
        End Get
    End Property
    Public Property KBURL As String
        Get
            Return mstr_KBURL
        End Get
        Set(value As String)
            mstr_KBURL = value
            OnPropertyChanged("KBURL")
            OnPropertyChanged("HasKBArticle")
        End Set
    End Property

    ''' <summary>
    ''' Any non-empty value counts, including a URL made only of spaces.
    ''' </summary>
    Public ReadOnly Property HasKBArticle As Boolean
        Get
            If String.IsNullOrEmpty(mstr_KBURL) Then
                Return False
            Else
                Return True
            End If

        End Get
    End Property

    ''' <summary>
    ''' When the cached text is blank or whitespace it falls back to InfoText and keeps it; once a
    ''' step has stored its status text here, later InfoText changes no longer show through.
    ''' </summary>
    Public ReadOnly Property DisplayInfoText As String
        Get
            If mstr_DisplayInfoText.Trim = "" Then
                mstr_DisplayInfoText = Me.mstr_InfoText
            End If
            Return Me.mstr_DisplayInfoText
        End Get
    End Property
    Public Property InfoText As String
        Get
            Return mstr_InfoText
        End Get
        Set(value As String)
            mstr_InfoText = value
            OnPropertyChanged("InfoText")
            ' DisplayInfoText may read InfoText through its fallback, so it is notified as well.
            OnPropertyChanged("DisplayInfoText")
        End Set
    End Property

    Public Property LaunchingFileInfoText As String
        Get
            Return mstr_LaunchingFileInfoText
        End Get
        Set(value As String)
            mstr_LaunchingFileInfoText = value
            OnPropertyChanged("LaunchingFileInfoText")
            ' These status texts are copied into the display field only when their step starts, so
            ' changing one later does not alter the text already shown.
            OnPropertyChanged("DisplayInfoText")
        End Set
    End Property
    Public Property DownloadingFileInfoText As String
        Get
            Return mstr_DownloadingFileInfoText
        End Get
        Set(value As String)
            mstr_DownloadingFileInfoText = value
            OnPropertyChanged("DownloadingFileInfoText")
            OnPropertyChanged("DisplayInfoText")
        End Set
    End Property

    Public Property ExtractingFileInfoText As String
        Get
            Return mstr_ExtractingFileInfoText
        End Get
        Set(value As String)
            mstr_ExtractingFileInfoText = value
            OnPropertyChanged("ExtractingFileInfoText")
            OnPropertyChanged("DisplayInfoText")
        End Set
    End Property

    ''' <summary>
    ''' Read-only for bindings; written by the progress handler and forced to 100 by the completion
    ''' handler.
    ''' </summary>
    Public ReadOnly Property ProgressPercent As Integer
        Get
            Return mint_ProgressPercent
        End Get
    End Property

    Public Property LaunchAfterDownload As Boolean
        Get
            Return mbol_LaunchAfterDownload
        End Get
        Set(value As Boolean)
            mbol_LaunchAfterDownload = value
            OnPropertyChanged("LaunchAfterDownload")
        End Set
    End Property
    Public Property LaunchInstallerFileInQuietMode As Boolean
        Get
            Return mbol_LaunchInstallerFileInQuietMode
        End Get
        Set(value As Boolean)
            mbol_LaunchInstallerFileInQuietMode = value
            OnPropertyChanged("LaunchInstallerFileInQuietMode")
        End Set
    End Property
    Public Property IsInstallerFile As Boolean
        Get
            Return mbol_IsInstallerFile
        End Get
        Set(value As Boolean)
            mbol_IsInstallerFile = value
            OnPropertyChanged("IsInstallerFile")
        End Set
    End Property

    Public Property WaitForLaunchedFileToExit As Boolean
        Get
            Return mbol_WaitForLaunchedFileToExit
        End Get
        Set(value As Boolean)
            mbol_WaitForLaunchedFileToExit = value
            OnPropertyChanged("WaitForLaunchedFileToExit")
        End Set
    End Property
    Public Property WaitForLaunchedFileIdleInput As Boolean
        Get
            Return mbol_WaitForLaunchedFileIdleInput
        End Get
        Set(value As Boolean)
            mbol_WaitForLaunchedFileIdleInput = value
            OnPropertyChanged("WaitForLaunchedFileIdleInput")
        End Set
    End Property
    Public ReadOnly Property LaunchedFileIsRunning As Boolean
        Get
            Return mbol_LaunchedFileIsRunning
        End Get
    End Property

    Public Property EnableWindowClose As Boolean
        Get
            Return mbol_EnableWindowClose
        End Get
        Set(value As Boolean)
            mbol_EnableWindowClose = value
            OnPropertyChanged("EnableWindowClose")
        End Set
    End Property
    ''' <summary>
    ''' False while a launched file is marked running or while no download is active; during a
    ''' download it returns the stored flag. E.g. downloading with the flag True gives True, and
    ''' after completion gives False.
    ''' </summary>
    Public Property EnableCancel As Boolean
        Get
            If mbol_LaunchedFileIsRunning Then
                Return False
            Else
                If mbol_DownloadInProgress Then
                    Return mbol_EnableCancel
                Else
                    Return False
                End If


            End If
        End Get
        Set(value As Boolean)
            mbol_EnableCancel = value
            OnPropertyChanged("EnableCancel")
        End Set
    End Property
    ''' <summary>
    ''' Returns the stored flag only while a download is in progress; otherwise it returns False
    ''' whatever was assigned.
    ''' </summary>
    Public Property EnableDownload As Boolean
        Get
            If mbol_DownloadInProgress Then
                Return mbol_EnableDownload
            Else
                Return False
            End If

        End Get
        Set(value As Boolean)
            mbol_EnableDownload = value
            OnPropertyChanged("EnableDownload")
        End Set
    End Property

    Public ReadOnly Property DownloadComplete As Boolean
        Get
            Return mbol_DownloadComplete
        End Get
    End Property

    Public Property DownloadCommandText As String
        Get
            Return mstr_DownloadCommandText
        End Get
        Set(value As String)
            mstr_DownloadCommandText = value
            OnPropertyChanged("DownloadCommandText")
        End Set
    End Property

    ''' <summary>
    ''' Read at the end of LaunchCommandMethod, where True shuts down the current WPF application
    ''' after the launch step finishes.
    ''' </summary>
    Public Property CloseApplicationOnCompletetion As Boolean
        Get
            Return mbol_CloseApplicationOnCompletetion
        End Get
        Set(value As Boolean)
            mbol_CloseApplicationOnCompletetion = value
            OnPropertyChanged("CloseApplicationOnCompletetion")
        End Set
    End Property

    Public Property UpdateDate As DateTime
        Get
            Return mdte_UpdateDate
        End Get
        Set(value As DateTime)
            mdte_UpdateDate = value
            OnPropertyChanged("UpdateDate")
        End Set
    End Property

    Public Property WebServiceFullURL As String
        Get
            Return mstr_WebServiceFullURL
        End Get
        Set(value As String)
            mstr_WebServiceFullURL = value
            OnPropertyChanged("WebServiceFullURL")
        End Set
    End Property

    Public Property LocalVersion As String
        Get
            Return mstr_LocalVersion
        End Get
        Set(value As String)
            mstr_LocalVersion = value
            OnPropertyChanged("LocalVersion")
        End Set
    End Property

    Public Property ServerVersion As String
        Get
            Return mstr_ServerVersion
        End Get
        Set(value As String)
            mstr_ServerVersion = value
            OnPropertyChanged("ServerVersion")
        End Set
    End Property

    Public Property StartUpPath As String
        Get
            Return mstr_StartUpPath
        End Get
        Set(value As String)
            mstr_StartUpPath = value
            OnPropertyChanged("StartUpPath")
        End Set
    End Property

    Public Property LocalEXEPath As String
        Get
            Return mstr_LocalEXEPath
        End Get
        Set(value As String)
            mstr_LocalEXEPath = value
            OnPropertyChanged("LocalEXEPath")
        End Set
    End Property
#End Region

#Region "Constructor"
    ''' <summary>
    ''' InfoText is still empty here, so the display field starts empty and the DisplayInfoText
    ''' getter fills it on first read.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.mobj_WebClient = New WebClient
        Me.mstr_DisplayInfoText = Me.InfoText
        OnPropertyChanged("DisplayInfoText")

    End Sub
#End Region

#Region "Private Methods"
    ''' <summary>
    ''' Detaches the progress handler that DownloadCommandMethod attached to the shared WebClient.
    ''' </summary>
    Protected Overrides Sub OnDispose()
        RemoveHandler Me.mobj_WebClient.DownloadProgressChanged, AddressOf wc_DownloadProgressChanged
    End Sub
    ''' <summary>
    ''' CancelAsync only requests the stop; WebClient still raises DownloadFileCompleted afterwards,
    ''' so wc_DownloadCompleted also runs. The flag is cleared at once rather than waiting for that
    ''' event.
    ''' </summary>
    Private Sub CancelCommandMethod()
        If Not Me.mobj_WebClient Is Nothing Then

            Me.mobj_WebClient.CancelAsync()
        End If
        Me.mbol_DownloadInProgress = False
        OnPropertyChanged("DownloadInProgress")
        OnPropertyChanged("EnableClose")
    End Sub
    ''' <summary>
    ''' Shows the extracting status, then opens the downloaded archive at LocalFilePath and copies
    ''' its files into the StartUpPath folder.
    ''' </summary>
    Private Sub ExtractZippedFile()
        Me.mstr_DisplayInfoText = Me.ExtractingFileInfoText
        OnPropertyChanged("DisplayInfoText")

        ' The Xceed licence must be assigned before the ZipArchive is constructed.
        Xceed.Zip.Licenser.LicenseKey = "YOUR-XCEED-ZIP-LICENSE-KEY"

        Dim zipfile As Xceed.Zip.ZipArchive
        zipfile = New Xceed.Zip.ZipArchive(New Xceed.FileSystem.DiskFile(Me.LocalFilePath))
        zipfile.CopyFilesTo(New Xceed.FileSystem.DiskFolder(Me.StartUpPath), True, True)
    End Sub

    ''' <summary>
    ''' Does no work; its only effect is to let the BackgroundWorker reach BW1_Completed.
    ''' </summary>
    Private Sub BW1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        'does nothing
    End Sub
    ''' <summary>
    ''' Clears the running flag, detaches both handlers from the worker that raised the event so it
    ''' can't call them again, then rethrows any error the worker reported on the completion thread.
    ''' </summary>
    Private Sub BW1_Completed(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        Me.mbol_LaunchedFileIsRunning = False
        OnPropertyChanged("LaunchedFileIsRunning")

        RemoveHandler CType(sender, System.ComponentModel.BackgroundWorker).DoWork, AddressOf BW1_DoWork
        RemoveHandler CType(sender, System.ComponentModel.BackgroundWorker).RunWorkerCompleted, AddressOf BW1_Completed
        If Not e.Error Is Nothing Then
            Throw e.Error
        End If

    End Sub

#End Region

#Region "Web Client Event Handlers"
    ''' <summary>
    ''' Copies WebClient's 0 to 100 percentage into the bound property each time a progress event
    ''' arrives.
    ''' </summary>
    Public Sub wc_DownloadProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs)
        Me.mint_ProgressPercent = e.ProgressPercentage
        OnPropertyChanged("ProgressPercent")
    End Sub
    ''' <summary>
    ''' Runs when the download ends, including after a cancel; it sets progress to 100 without
    ''' checking e.Cancelled or e.Error.
    ''' </summary>
    Public Sub wc_DownloadCompleted(sender As Object, e As AsyncCompletedEventArgs)
        Me.mint_ProgressPercent = 100
        Me.mbol_DownloadInProgress = False
        OnPropertyChanged("DownloadInProgress")
        OnPropertyChanged("ProgressPercent")
        OnPropertyChanged("DownloadComplete")
        Me.ActivityMontior.AddActivity("Download completed.", False)
        ' The launch runs synchronously inside this handler, so with a wait option set it blocks
        ' here until the launched process exits or goes idle.
        If Me.LaunchAfterDownload Then
            Me.LaunchCommand.Execute(Nothing)

        End If
        ' Raised last, after any launch has returned, so the close state reflects both the
        ' download and launch flags.
        OnPropertyChanged("EnableClose")
    End Sub

#End Region

#Region "Commands - Private Methods"
    ''' <summary>
    ''' Running processes with this name are killed first so that files they hold can be overwritten
    ''' by the download or extraction.
    ''' </summary>
    Public Sub DownloadCommandMethod()

        Me.ActivityMontior.AddActivity("Killing existing selvatix processes", False)
        For Each objProcess As System.Diagnostics.Process In System.Diagnostics.Process.GetProcessesByName("selvatix")
            Me.ActivityMontior.AddActivity("Killing PID " & objProcess.Id.ToString, False)
            objProcess.Kill()
        Next
        ' Swaps the displayed status to the downloading text before the transfer starts.
        Me.mstr_DisplayInfoText = Me.DownloadingFileInfoText
        OnPropertyChanged("DisplayInfoText")
        ' Handlers are attached on each call, so running the command a second time adds a second
        ' subscription to each event.
        AddHandler Me.mobj_WebClient.DownloadProgressChanged, AddressOf wc_DownloadProgressChanged
        AddHandler Me.mobj_WebClient.DownloadFileCompleted, AddressOf wc_DownloadCompleted
        ' Set before DownloadFileAsync, so EnableClose and EnableCancel already reflect an active
        ' download when the transfer begins.
        Me.mbol_DownloadInProgress = True
        OnPropertyChanged("DownloadInProgress")
        OnPropertyChanged("EnableClose")
        Me.ActivityMontior.AddActivity("Downloading " & Me.mstr_RemoteFileURL & " to " & Me.mstr_LocalFilePath, False)
        ' Returns immediately while the transfer continues in the background; New Uri throws on an
        ' empty or relative RemoteFileURL before anything starts.
        Me.mobj_WebClient.DownloadFileAsync(New Uri((Me.mstr_RemoteFileURL)), Me.mstr_LocalFilePath)

    End Sub
    ''' <summary>
    ''' Marks the launch as running, starts either the installer or the extracted executable, then
    ''' clears the flag and optionally shuts down the application.
    ''' </summary>
    Private Sub LaunchCommandMethod()
        Try
            Me.mstr_DisplayInfoText = Me.LaunchingFileInfoText
            OnPropertyChanged("DisplayInfoText")
            Me.mbol_LaunchedFileIsRunning = True
            OnPropertyChanged("LaunchedFileIsRunning")
            If Me.IsInstallerFile Then
                Dim str_FileName As String = ""
                Dim str_Arguments As String = ""

                ' Character code 34 is the double quote, used to wrap the package path so a path
                ' containing spaces reaches msiexec as one argument.
                Dim str_DoubleQuote As String = Char.ConvertFromUtf32(34)
                ' The comparison ignores case and surrounding spaces: "C:\Dl\Setup.EXE" runs
                ' directly, with "/s" in quiet mode; any other name, e.g. app.msi, runs as msiexec
                ' /i "C:\Dl\app.msi", adding /qn in quiet mode.
                If System.IO.Path.GetFileName(Me.LocalFilePath).ToLower.Trim = "setup.exe" Then
                    str_FileName = Me.LocalFilePath
                    If Me.LaunchInstallerFileInQuietMode Then
                        str_Arguments = "/s"
                    End If
                Else
                    str_FileName = "msiexec.exe"
                    If Me.LaunchInstallerFileInQuietMode Then
                        str_Arguments = "/i " & str_DoubleQuote & Me.LocalFilePath & str_DoubleQuote & " /qn"

                    Else
                        str_Arguments = "/i " & str_DoubleQuote & Me.LocalFilePath & str_DoubleQuote
                    End If

                End If


                Dim psiInfo As New System.Diagnostics.ProcessStartInfo
                psiInfo.FileName = str_FileName
                psiInfo.Arguments = str_Arguments
                ' On major version 6 or later the "runas" verb requests elevation; verbs only
                ' apply because UseShellExecute is True below.
                If System.Environment.OSVersion.Version.Major >= 6 Then ' Windows Vista or higher
                    psiInfo.Verb = "runas"
                End If
                psiInfo.UseShellExecute = True
                Me.ActivityMontior.AddActivity("Launching " & psiInfo.FileName & " " & psiInfo.Arguments, False)
                ' WaitForExit blocks the calling thread until the process ends, and
                ' WaitForInputIdle blocks until its message loop is idle; with neither option set,
                ' Start returns at once.
                If Me.WaitForLaunchedFileToExit Then
                    System.Diagnostics.Process.Start(psiInfo).WaitForExit()
                Else
                    If Me.WaitForLaunchedFileIdleInput Then
                        System.Diagnostics.Process.Start(psiInfo).WaitForInputIdle()
                    Else
                        System.Diagnostics.Process.Start(psiInfo)
                    End If

                End If
            Else
                ' This branch covers every file not flagged as an installer: it extracts the zip
                ' first, then starts LocalEXEPath, which must point at a file the archive placed
                ' under StartUpPath.
                Me.ActivityMontior.AddActivity("Extracting zip file at " & Me.LocalFilePath, False)
                Me.ExtractZippedFile()
                Me.ActivityMontior.AddActivity("Launching " & Me.LocalEXEPath, False)
                If Me.WaitForLaunchedFileToExit Then
                    System.Diagnostics.Process.Start(Me.LocalEXEPath).WaitForExit()
                Else
                    If Me.WaitForLaunchedFileIdleInput Then
                        System.Diagnostics.Process.Start(Me.LocalEXEPath).WaitForInputIdle()
                    Else
                        System.Diagnostics.Process.Start(Me.LocalEXEPath)
                    End If

                End If
            End If


            ' Without a wait option this runs as soon as Start returns, so the flag stays True
            ' only for the duration of the launch call.
            Me.mbol_LaunchedFileIsRunning = False
            OnPropertyChanged("LaunchedFileIsRunning")
            If Me.CloseApplicationOnCompletetion Then
                System.Windows.Application.Current.Shutdown()
            End If

        Catch ex As Exception
            ' Logs the innermost exception and rethrows with the stack intact;
            ' LaunchedFileIsRunning stays True on this path.
            Me.ActivityMontior.AddActivity("Error " & ex.GetBaseException.ToString, False)
            Throw
        End Try
    End Sub
#End Region

#Region "Commands - Conditions"
    ''' <summary>
    ''' Each of the three conditions returns True, so none of the commands ever reports itself as
    ''' unavailable.
    ''' </summary>
    Public Function CanCancel() As Boolean
        Return True
    End Function
    Public Function CanDownload() As Boolean
        Return True
    End Function
    Public Function CanLaunch() As Boolean
        Return True
    End Function
#End Region

End Class
