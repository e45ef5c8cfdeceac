' Writes tab-separated log lines to a text file or to the console, and can also raise an event for
' each entry. The constructor reads an environment config to decide whether logging starts enabled
' and where the file lives. The public Debug, Trace, Info, Warn, Error and SummaryInfo methods all
' funnel into WriteEntryWithEntryType, which checks the enabled flag, picks the output, then
' raises LogEntryAdded if events are switched on. File name, folder and batch tag are held per
' instance, while file writes are serialized by a lock shared by every instance. Callers may
' rename, redirect, suspend or clear the log at any time, and later entries use the new settings.
Imports System.IO
Imports WelviNo

Public Class WC_LogManager

    Private _logName As String = ""
    ''' <summary>
    ''' Tag written into every line. The constructor sets it to a fresh random string, so lines from
    ''' one manager instance can be picked out in a shared file.
    ''' </summary>
    Private _logBatch As String = ""
    Private _logFileFolderPath As String = ""
    Private _loggingEnabled As Boolean = False
    Private _enableEvents As Boolean = False
    Private _logOutputType As LogOutputType = LogOutputType.TextFile
    ''' <summary>
    ''' Length of the random strings used for the batch tag and the fallback log name, giving a name
    ''' of Log_ followed by six characters.
    ''' </summary>
    Private _defaultRandonStringLength As Integer = 6
    ''' <summary>
    ''' Declared As Object, so GetEnvironmentConfig and the config's LoggingEnabled,
    ''' LogFileFolderPath and LogFileName are resolved by late binding at run time. The config
    ''' created on the next line is replaced in the constructor.
    ''' </summary>
    Private _environmentManager As Object = New WC_EnvironmentManager
    Private _environmentConfig As Object = New WC_EnvironmentConfig

    ''' <summary>
    ''' Shared, so writes from every instance run one at a time, even when they target different
    ''' files. ClearLog uses the separate lock below.
    ''' </summary>
    Private Shared _writeEntryLockObject As Object = New Object
    Private Shared _clearLogLockObject As Object = New Object

    Public Event LogEntryAdded As LogEntryAddedEventHandler

    Public Delegate Sub LogEntryAddedEventHandler(ByVal eventArgs As LogEntryEventArgs)

    Public Enum LogEntryType
        Info = 0
        Warn = 1
        [Error] = 2
        Debug = 3
        Trace = 4
        SummaryInfo = 5
    End Enum

    Public Enum LogOutputType
        TextFile = 0
        Console = 1
    End Enum

    Public Sub New()
        _environmentConfig = _environmentManager.GetEnvironmentConfig()

        ' When the config disables logging, the name, folder and batch stay empty strings until
        ' they are set through the public setters.
        If _environmentConfig.LoggingEnabled = True Then
            _loggingEnabled = True

            ' The configured location is used only when both folder and file name are non-empty.
            ' If either is missing, the log goes to the temp folder under a random name.
            If _environmentConfig.LogFileFolderPath <> String.Empty AndAlso _environmentConfig.LogFileName <> String.Empty Then
                SetLogName(CStr(_environmentConfig.LogFileName))
                SetLogFileFolderPath(CStr(_environmentConfig.LogFileFolderPath))
                SetLogEntryBatch(WC_TextUtilities.GetRandomString(_defaultRandonStringLength))
            Else
                SetLogName("Log_" & WC_TextUtilities.GetRandomString(_defaultRandonStringLength))
                ' Path.GetTempPath ends with a separator, which SetLogFileFolderPath strips before
                ' GetLogFilePath adds its own.
                SetLogFileFolderPath(Path.GetTempPath())
                SetLogEntryBatch(WC_TextUtilities.GetRandomString(_defaultRandonStringLength))
            End If
        End If
    End Sub

    Public ReadOnly Property Name As String
        Get
            Return _logName
        End Get
    End Property

    Private Sub WriteEntry(ByVal subject As String, ByVal message As String)
        WriteEntryWithEntryType(subject, message, LogEntryType.Info)
    End Sub

    ''' <summary>
    ''' Does nothing at all while logging is suspended, not even raising the event. Otherwise output
    ''' goes to exactly one of file or console, since _logOutputType holds one value, and the event
    ''' is raised in either case.
    ''' </summary>
    Private Sub WriteEntryWithEntryType(ByVal subject As String, ByVal message As String, ByVal entryType As LogEntryType)
        If _loggingEnabled Then
            If _logOutputType = LogOutputType.TextFile Then
                SyncLock _writeEntryLockObject
                    ' The folder is created on demand, inside the lock, so two writers do not race
                    ' to create it.
                    If Not Directory.Exists(_logFileFolderPath) Then
                        Directory.CreateDirectory(_logFileFolderPath)
                    End If

                    Dim logFilePath As String = GetLogFilePath()
                    Dim entry As String
                    Dim writer As StreamWriter

                    ' The header is written once, with no line break. Each entry begins with
                    ' NewLine, so the header stays alone on the first line and every entry gets
                    ' its own line.
                    If Not File.Exists(logFilePath) Then
                        Using headerWriter As StreamWriter = File.CreateText(logFilePath)
                            headerWriter.Write("****** " & _logName & " *******")
                        End Using
                    End If

                    ' Line layout is local time in the current culture's default format, then
                    ' batch, subject and message, all tab-separated. For example: <time> TAB
                    ' AB12CD TAB Warning TAB Disk low.
                    entry = Environment.NewLine & DateTime.Now.ToString() & vbTab & _logBatch & vbTab & subject & vbTab & message
                    ' AppendText opens the file and the Using block closes it on each entry, so no
                    ' handle stays open between writes.
                    writer = File.AppendText(logFilePath)
                    Using writer
                        writer.Write(entry)
                    End Using
                End SyncLock
            End If

            If _logOutputType = LogOutputType.Console Then
                ' Subject and message are joined by two spaces and trimmed. Time and batch are
                ' left out of console output.
                Console.WriteLine((subject & "  " & message).Trim())
            End If

            If _enableEvents Then
                ' Raised after the line is written and outside the file lock, so handlers run on
                ' the writing thread without holding the lock.
                RaiseEvent LogEntryAdded(New LogEntryEventArgs(Me, subject, message, entryType))
            End If
        End If
    End Sub

    Public Sub SetLogName(ByVal logName As String)
        _logName = logName
    End Sub

    Public Sub SetLogFileFolderPath(ByVal logFileFolderPath As String)
        ' Strips one trailing backslash because GetLogFilePath always inserts one, so C:\Logs\ is
        ' stored as C:\Logs. A path ending in two backslashes keeps one.
        If logFileFolderPath.EndsWith("\") Then
            logFileFolderPath = Left(logFileFolderPath, logFileFolderPath.Length - 1)
        End If
        _logFileFolderPath = logFileFolderPath
    End Sub

    Public Sub SetLogOutput(ByVal outputType As LogOutputType)
        _logOutputType = outputType
    End Sub

    Public Function GetLogName() As String
        Return _logName
    End Function

    Public Function GetLogFilePath() As String
        ' Any directory or extension in the log name is dropped and .txt is used instead. For
        ' example, name Errors.log with folder C:\Logs gives C:\Logs\Errors.txt.
        Return _logFileFolderPath & "\" & Path.GetFileNameWithoutExtension(_logName) & ".txt"
    End Function

    Public Function GetLogEntryBatch() As String
        Return _logBatch
    End Function

    Public Sub SetLogEntryBatch(ByVal batch As String)
        _logBatch = batch
    End Sub

    Public Sub Debug(ByVal message As String)
        WriteEntryWithEntryType("Debug", message, LogEntryType.Debug)
    End Sub

    Public Sub Debug(ByVal message As String, ByVal ParamArray args() As Object)
        WriteEntryWithEntryType("Debug", message, LogEntryType.Debug)
    End Sub

    ''' <summary>
    ''' Appends ex.Message after a tab, so ex must not be Nothing. The stack trace and inner
    ''' exceptions are not recorded. The other exception overloads follow the same pattern.
    ''' </summary>
    Public Sub Debug(ByVal message As String, ByVal ex As Exception)
        WriteEntryWithEntryType("Debug", message & vbTab & ex.Message, LogEntryType.Debug)
    End Sub

    Public Sub Trace(ByVal message As String, ByVal ParamArray args() As Object)
        WriteEntryWithEntryType("Trace", message, LogEntryType.Trace)
    End Sub

    Public Sub Trace(ByVal message As String)
        WriteEntryWithEntryType("Trace", message, LogEntryType.Trace)
    End Sub

    Public Sub Trace(ByVal message As String, ByVal ex As Exception)
        WriteEntryWithEntryType("Trace", message & vbTab & ex.Message, LogEntryType.Trace)
    End Sub

    Public Sub SummaryInfo(ByVal message As String)
        ' The subject is written as "Summary Info" with a space, while the entry type is
        ' SummaryInfo.
        WriteEntryWithEntryType("Summary Info", message, LogEntryType.SummaryInfo)
    End Sub

    Public Sub Info(ByVal message As String)
        WriteEntryWithEntryType("Info", message, LogEntryType.Info)
    End Sub

    Public Sub Info(ByVal message As String, ByVal ParamArray args() As Object)
        WriteEntryWithEntryType("Info", message, LogEntryType.Info)
    End Sub

    Public Sub Info(ByVal message As String, ByVal ex As Exception)
        WriteEntryWithEntryType("Info", message & vbTab & ex.Message, LogEntryType.Info)
    End Sub

    Public Sub Warn(ByVal message As String)
        ' The subject text is "Warning", not the enum name Warn.
        WriteEntryWithEntryType("Warning", message, LogEntryType.Warn)
    End Sub

    Public Sub Warn(ByVal message As String, ByVal ParamArray args() As Object)
        WriteEntryWithEntryType("Warning", message, LogEntryType.Warn)
    End Sub

    Public Sub Warn(ByVal message As String, ByVal ex As Exception)
        WriteEntryWithEntryType("Warning", message & vbTab & ex.Message, LogEntryType.Warn)
    End Sub

    Public Sub [Error](ByVal message As String)
        WriteEntryWithEntryType("Error", message, LogEntryType.Error)
    End Sub

    Public Sub [Error](ByVal message As String, ByVal ParamArray args() As Object)
        WriteEntryWithEntryType("Error", message, LogEntryType.Error)
    End Sub

    Public Sub [Error](ByVal message As String, ByVal ex As Exception)
        WriteEntryWithEntryType("Error", message & vbTab & ex.Message, LogEntryType.Error)
    End Sub

    ''' <summary>
    ''' Deletes the file at the current path, and the next write recreates it with a fresh header.
    ''' This uses its own shared lock, not the write lock.
    ''' </summary>
    Public Sub ClearLog()
        SyncLock _clearLogLockObject
            Dim logFilePath As String = GetLogFilePath()
            If File.Exists(logFilePath) Then
                File.Delete(logFilePath)
            End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' Only flips the flag. If the config disabled logging at construction, the name and folder are
    ''' still empty unless they are set first.
    ''' </summary>
    Public Sub EnableLogging()
        _loggingEnabled = True
    End Sub

    Public Sub SuspendLogging()
        _loggingEnabled = False
    End Sub

    ''' <summary>
    ''' Events are off by default even when logging is on, so handlers receive nothing until this is
    ''' called.
    ''' </summary>
    Public Sub EnableEventRaising()
        _enableEvents = True
    End Sub

    Public Sub DisableEventRaising()
        _enableEvents = False
    End Sub

End Class
