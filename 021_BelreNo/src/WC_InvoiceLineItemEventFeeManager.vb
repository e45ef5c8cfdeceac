' Writes the rows that link invoice line items to event fees in the InvoiceLineItemEventFee table.
' Save opens one connection and a read-uncommitted transaction and stores them in the inherited
' TransactionConnection and TransactionObject. It then sends each item to Insert, Update or Delete
' according to its collection state, and Update and Delete use that shared transaction when it is
' set. After a commit, every item is reset to Unchanged.
Imports System.Data.SqlClient
Imports WelviNo

Public Class WC_InvoiceLineItemEventFeeManager
    Inherits WC_DataManagerBase

    Public Sub New()
    End Sub

    Public Sub Insert(obj As WC_InvoiceLineItemEventFee, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)
        Try
            ' The integer IDs are turned into text and concatenated into the statement, so the SQL
            ' holds literal numbers: line item 12 and fee 7 give VALUES(12, 7).
            Dim strSQL As String = "Insert Into InvoiceLineItemEventFee(InvoiceLineItemId, EventFeeId)VALUES(" & obj.InvoiceLineItemId.ToString() & ", " & obj.EventFeeId.ToString() & ")"
            Dim objData As WC_Data
            ' When a connection is passed, the data layer is built from its connection string so
            ' the command can run on that connection; otherwise WC_Data is created with an empty
            ' string.
            If TransactionConnection IsNot Nothing Then
                objData = New WC_Data(TransactionConnection.ConnectionString)
            Else
                objData = New WC_Data("")
            End If
            ' The value that ExecuteInsertCommand returns is written back as the object's ID, so
            ' after an insert the item no longer has ID 0.
            obj.InvoiceLineItemEventFeeID = objData.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Update(obj As WC_InvoiceLineItemEventFee)
        Try
            Dim strSQL As String = "Update InvoiceLineItemEventFee Set InvoiceLineItemId = " & obj.InvoiceLineItemId.ToString() & ", EventFeeId = " & obj.EventFeeId.ToString() & " Where InvoiceLineItemEventFeeID = " & obj.InvoiceLineItemEventFeeID.ToString()
            Dim objData As WC_Data = InitializeDataAccessLayer()
            ' TransactionConnection is inherited state that Save sets for the length of its batch;
            ' outside Save, the command runs with no connection or transaction passed.
            If TransactionConnection IsNot Nothing Then
                objData.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            End If
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Delete(obj As WC_InvoiceLineItemEventFee)
        Try
            Dim strSQL As String = "Delete From InvoiceLineItemEventFee Where InvoiceLineItemEventFeeID = " & obj.InvoiceLineItemEventFeeID.ToString()
            Dim objData As WC_Data = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                objData.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteDeleteCommand(strSQL, Nothing, Nothing)
            End If
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Save(objCollection As List(Of WC_InvoiceLineItemEventFee))
        Dim objData As WC_Data = InitializeDataAccessLayer()
        objData.Connection.Open()
        ' Read-uncommitted isolation lets the batch read rows that other transactions have not yet
        ' committed.
        Dim objTransaction As SqlTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            TransactionConnection = objData.Connection
            TransactionObject = objTransaction

            For Each obj As WC_InvoiceLineItemEventFee In objCollection
                ' Any item that still has ID 0 is treated as new whatever state it was given, so
                ' it is inserted rather than updated or deleted.
                If obj.InvoiceLineItemEventFeeID = 0 Then
                    CType(obj, WC_DataStructureBase).ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If
                ' Items in any other state, such as Unchanged, fall through the Select and are
                ' left alone.
                Select Case CType(obj, WC_DataStructureBase).ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj)
                End Select
            Next

            objTransaction.Commit()

            ' States are reset only after Commit succeeds; if any step throws, this loop is
            ' skipped and the items keep their states.
            For Each obj As WC_InvoiceLineItemEventFee In objCollection
                CType(obj, WC_DataStructureBase).ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' A failure anywhere in the batch is handed to WC_SQLTransaction.RollBackTransaction
            ' together with the transaction and the exception.
            WC_SQLTransaction.RollBackTransaction(objTransaction, ex)
        Finally
            objData.Dispose()
        End Try
    End Sub

End Class
