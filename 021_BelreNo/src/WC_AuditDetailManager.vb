Imports System.Data.SqlClient
Imports WelviNo

''' <summary>
''' Writes the field-level rows of an audit entry (AuditDetails table).
''' </summary>
Public Class WC_AuditDetailManager
    Inherits WC_DataManagerBase

    Private Shared ReadOnly mstr_Columns As String() = {"AuditID", "FieldName", "OldValue", "NewValue"}

    Public Sub Insert(ByVal obj As WC_AuditDetail, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        obj.AuditDetailID = WC_ManagerDataAccess.InsertObject(Me, "AuditDetails", obj, mstr_Columns, TransactionConnection, TransactionObject)
    End Sub

End Class
