' Writes rows of the session activity table in two ways: Insert adds one row with no transaction,
' and Save writes a whole batch over one connection and transaction. Both write the generated key
' back into the object.
Imports System.Data.SqlClient
Imports WelviNo

''' <summary>
''' Writes what users did in their sessions (WC_Session_Activity table).
''' </summary>
Public Class WC_Session_ActivityManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' Save updates the same columns it inserts, so fields such as ActivityEndDate can be filled in
    ''' on a row later.
    ''' </summary>
    Private Shared ReadOnly mstr_Columns As String() = {"SessionID", "ActivityDate", "ActivityType", "ActivityName", "ReportPath", "ModuleName", "FunctionName", "UniqueIDName", "UniqueIDValue", "ActivityEndDate"}

    Public Sub Insert(ByVal obj As WelviNo.WC_Session_Activity)
        obj.SessionActivityID = WC_ManagerDataAccess.InsertObject(Me, "WC_Session_Activity", obj, mstr_Columns)
    End Sub

    ''' <summary>
    ''' Inserts the new activities (ID 0) and updates the others, in one transaction.
    ''' </summary>
    Public Sub Save(ByVal Activities As List(Of WelviNo.WC_Session_Activity))
        ' A blank ConnectionString falls back to the application's connection string.
        Using conn As New SqlConnection(If(Me.ConnectionString.Trim <> "", Me.ConnectionString, WC_ApplicationManager.ApplicationInstance.ConnectionString))
            conn.Open()
            Dim tran As SqlTransaction = conn.BeginTransaction()
            Try
                For Each obj As WelviNo.WC_Session_Activity In Activities
                    ' An ID of 0 marks an unsaved row. Because the new ID is stored back, calling
                    ' Save again updates the row rather than inserting it twice.
                    If obj.SessionActivityID = 0 Then
                        obj.SessionActivityID = WC_ManagerDataAccess.InsertObject(Me, "WC_Session_Activity", obj, mstr_Columns, conn, tran)
                    Else
                        WC_ManagerDataAccess.UpdateObject(Me, "WC_Session_Activity", "SessionActivityID", obj, mstr_Columns, conn, tran)
                    End If
                Next
                tran.Commit()
            Catch ex As Exception
                ' Any failure skips Commit and hands the transaction and exception to the rollback
                ' helper.
                WC_SQLTransaction.RollBackTransaction(tran, ex)
            End Try
        End Using
    End Sub

End Class
