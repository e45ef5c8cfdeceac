Imports System.ComponentModel
Imports System.Text

''' <summary>
''' The launcher's running log: each step of the version check, download and start is added as a
''' line, and Activity hands back the whole log (the activity window shows it).
''' </summary>
Public Class WC_ActivityMonitor
    Implements INotifyPropertyChanged

    Private ReadOnly mobj_Activity As New StringBuilder
    Private ReadOnly mobj_Lock As New Object

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public ReadOnly Property Activity As String
        Get
            SyncLock mobj_Lock
                Return mobj_Activity.ToString
            End SyncLock
        End Get
    End Property

    ''' <summary>
    ''' Adds one line to the log, led by the time unless IncludeTimeStamp is False.
    ''' </summary>
    Public Sub AddActivity(ByVal ActivityText As String, Optional ByVal IncludeTimeStamp As Boolean = True)
        SyncLock mobj_Lock
            If IncludeTimeStamp Then
                mobj_Activity.Append(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & "  ")
            End If
            mobj_Activity.AppendLine(ActivityText)
        End SyncLock
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Activity"))
    End Sub

End Class
