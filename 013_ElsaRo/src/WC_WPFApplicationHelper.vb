' Adds and removes records in the shared background process list held by WC_WPFCommonDataManager.
' WC_WPFBackgroundWorker adds a record when its work starts and removes it by thread ID when the
' work completes.
Imports BelreNo
Imports WelviNo

''' <summary>This functionality is used by WPF and APS</summary>
Public Class WC_WPFApplicationHelper

#Region " Public Methods "
    ''' <summary>This is called to add a background process</summary>
    Public Shared Function BackgroundProcess_Add(ByVal obj As WC_BackgroundProcess) As Integer
        ' The return value is always 0.
        Const INT_RESULT As Integer = 0

        If obj.ID = 0 Then
            If WC_WPFCommonDataManager.BackgroundProcesses.Count > 0 Then
                Try
                    ' One more than the last entry's ID, so a last ID of 3 gives 4; with an empty
                    ' list a zero ID stays 0.
                    obj.ID = WC_WPFCommonDataManager.BackgroundProcesses(WC_WPFCommonDataManager.BackgroundProcesses.Count - 1).ID + 1
                Catch ex As Exception
                    obj.ID = 1
                End Try
            End If
        Else
            ' A nonzero ID from the caller is replaced by 1.
            obj.ID = 1
        End If
        WC_WPFCommonDataManager.BackgroundProcesses.Add(obj)
        Return INT_RESULT
    End Function
    Public Shared Sub BackgroundProcess_Remove(ByVal ThreadID As Integer)
        Try
            If WC_WPFCommonDataManager.BackgroundProcesses IsNot Nothing Then
                For Each obj_BackgroundProcess In WC_WPFCommonDataManager.BackgroundProcesses
                    If obj_BackgroundProcess IsNot Nothing Then
                        If obj_BackgroundProcess.ThreadID = ThreadID Then
                            WC_WPFCommonDataManager.BackgroundProcesses.Remove(obj_BackgroundProcess)
                            ' Leaving right after Remove ends the For Each before the changed list
                            ' is enumerated again.
                            Exit For
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            '--don't do anything add it was probably removed in a different thread
        End Try
    End Sub

#End Region

End Class
