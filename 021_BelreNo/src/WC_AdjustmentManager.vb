' Maps WC_Adjustment objects to rows of the Adjustments table and back. Insert, Update and Delete
' each accept an optional connection and transaction, so Save can run a whole list of changes in
' one transaction on one connection. Save picks each item's action from its AdjustmentID and
' ObjectCollectionState. Every lookup funnels into GetAdjustmentsWhere, which builds one
' parameterized IN query over a fixed column and hands the rows to WC_ManagerDataAccess.GetList
' for mapping.
Imports System.Data.SqlClient
Imports WelviNo

''' <summary>
''' Reads and saves rows of the Adjustments table: the adjustments made against invoice line
''' items and payments.
''' </summary>
Public Class WC_AdjustmentManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' AdjustmentID is not in this list. Insert takes it from InsertObject's return value, and
    ''' Update passes it separately as the key column.
    ''' </summary>
    Private Shared ReadOnly mstr_Columns As String() = {"AdjustmentAmount", "AdjustmentDate", "ApplyDate", "Descr", "ProfileID", "ReferenceNum", "InvoiceNum", "InvoiceLineItemID", "PaymentID", "UnappliedPaymentID", "AdjustmentTypeID", "AdjustmentType", "DateCreated", "DateChanged", "ChangedBy", "GLAccount", "Posted", "DatePosted", "Batch_Creation", "Batch_Posting", "PostedBy"}

    Public Sub Insert(ByVal obj As WC_Adjustment, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        WC_ManagerDataAccess.StampCreated(obj)
        ' The stamp is applied before the insert so that it is among the values written. The
        ' returned value becomes the object's AdjustmentID, and that nonzero ID is what lets Save
        ' treat the item as already saved from then on.
        obj.AdjustmentID = WC_ManagerDataAccess.InsertObject(Me, "Adjustments", obj, mstr_Columns, TransactionConnection, TransactionObject)
    End Sub

    Public Sub Update(ByVal obj As WC_Adjustment, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        WC_ManagerDataAccess.StampChanged(obj)
        WC_ManagerDataAccess.UpdateObject(Me, "Adjustments", "AdjustmentID", obj, mstr_Columns, TransactionConnection, TransactionObject)
    End Sub

    Public Sub Delete(ByVal obj As WC_Adjustment, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        WC_ManagerDataAccess.DeleteByKey(Me, "Adjustments", "AdjustmentID", obj.AdjustmentID, TransactionConnection, TransactionObject)
    End Sub

    ''' <summary>
    ''' Inserts new (ID 0), updates changed and deletes removed adjustments in one transaction;
    ''' after the commit every item is marked unchanged.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_Adjustment))
        ' When this manager's ConnectionString is empty or only blanks, the application instance's
        ' connection string is used instead.
        Using conn As New SqlConnection(If(Me.ConnectionString.Trim <> "", Me.ConnectionString, WC_ApplicationManager.ApplicationInstance.ConnectionString))
            conn.Open()
            Dim tran As SqlTransaction = conn.BeginTransaction()
            Try
                For Each obj As WC_Adjustment In objCollection
                    ' An ID of 0 means the item was never saved. Such an item is inserted unless
                    ' it is already Removed; a new item that was removed is skipped because there
                    ' is no row to delete.
                    If obj.AdjustmentID = 0 Then
                        If obj.ObjectCollectionState <> WC_DataStructureBase.WC_ObjectCollectionState.Removed Then Insert(obj, conn, tran)
                    ElseIf obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed Then
                        ' A saved item is deleted when Removed and updated when Modified. Any
                        ' other state, such as Unchanged, writes nothing.
                        Delete(obj, conn, tran)
                    ElseIf obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified Then
                        Update(obj, conn, tran)
                    End If
                Next
                tran.Commit()
            Catch ex As Exception
                WC_SQLTransaction.RollBackTransaction(tran, ex)
            End Try
        End Using
        ' The reset runs after the Using block has closed the connection. For example, a list
        ' holding one new item and one Removed saved item ends with both marked Unchanged, so a
        ' second Save of the same list writes nothing.
        For Each obj As WC_Adjustment In objCollection
            obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
        Next
    End Sub

    Public Function GetAdjustmentsList(ByVal AdjustmentIDs As List(Of Integer)) As List(Of WC_Adjustment)
        Return GetAdjustmentsWhere("AdjustmentID", AdjustmentIDs)
    End Function

    Public Function GetAdjustmentsForInvoiceLineItem(ByVal InvoiceLineItemID As Integer) As List(Of WC_Adjustment)
        Return GetAdjustmentsWhere("InvoiceLineItemID", New List(Of Integer) From {InvoiceLineItemID})
    End Function

    Public Function GetAdjustmentsForInvoiceLineItems(ByVal InvoiceLineItemIDs As List(Of Integer)) As List(Of WC_Adjustment)
        Return GetAdjustmentsWhere("InvoiceLineItemID", InvoiceLineItemIDs)
    End Function

    Public Function GetAdjustmentsForInvoicePayment(ByVal PaymentID As Integer) As List(Of WC_Adjustment)
        Return GetAdjustmentsWhere("PaymentID", New List(Of Integer) From {PaymentID})
    End Function

    Public Function GetAdjustmentsForInvoicePayments(ByVal PaymentIDs As List(Of Integer)) As List(Of WC_Adjustment)
        Return GetAdjustmentsWhere("PaymentID", PaymentIDs)
    End Function

    Private Function GetAdjustmentsWhere(ByVal ColumnName As String, ByVal IDs As List(Of Integer)) As List(Of WC_Adjustment)
        ' A null or empty ID list returns an empty list without querying, because an IN clause
        ' with no values is not valid SQL.
        If IDs Is Nothing OrElse IDs.Count = 0 Then Return New List(Of WC_Adjustment)
        Dim prms As New List(Of SqlParameter)
        ' ColumnName is pasted into the SQL text as is, and the callers in this class pass only
        ' AdjustmentID, InvoiceLineItemID or PaymentID. InList fills prms with the parameters for
        ' the IDs and returns the text inside the parentheses. Rows come back by AdjustmentDate,
        ' with AdjustmentID breaking ties.
        Dim strSQL As String = "SELECT * FROM Adjustments WHERE " & ColumnName & " IN (" & WC_ManagerDataAccess.InList(IDs, "ID", prms) & ") ORDER BY AdjustmentDate, AdjustmentID"
        Return WC_ManagerDataAccess.GetList(Of WC_Adjustment)(Me, strSQL, prms)
    End Function

End Class
