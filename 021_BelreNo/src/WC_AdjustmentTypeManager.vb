' Stores and loads adjustment-type rows in the AdjustmentType table. Each write builds SQL text
' through the WC_Data value helpers and runs it through a short-lived WC_Data instance, inside the
' caller's transaction when one is passed. Save drives Insert, Update and Delete for a whole list
' under one transaction, choosing each object's path by its collection state. Delete removes the
' linked promo-code rows before the parent row. Both read methods map each row with
' MapDataReaderToObject and then record the loaded values as the object's original values.
Imports System.Data.SqlClient

Public Class WC_AdjustmentTypeManager
    Public Sub Insert(ByVal obj As WelviNo.WC_AdjustmentType, Optional ByVal TransactionConnection As System.Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As System.Data.SqlClient.SqlTransaction = Nothing)
        ' Both stamps are set on the object before the SQL is built, so the statement writes them
        ' and the caller sees them on the object afterwards.
        obj.DateCreated = System.DateTime.Now.ToString
        obj.DateChanged = System.DateTime.Now.ToString

        Try
            Dim InsertSQL As String

            ' The column list and the VALUES list must stay in the same order, one for one.
            ' AdjustmentTypeID is not written here because its value comes back from
            ' ExecuteInsertCommand. AccountingPackageID is appended as a bare number rather than
            ' going through a helper.
            InsertSQL = "Insert Into AdjustmentType(" & _
                            "AdjustmentType, " & _
                            "Descr, " & _
                            "GLAccountNum, " & _
                            "NormalBalance, " & _
                            "DateCreated, " & _
                            "DateChanged, " & _
                            "DebitAccount, " & _
                            "CreditAccount, " & _
                            "CashBasis, " & _
                            "AccountingPackageID, " & _
                            "ReversingEntry" & _
                            ")VALUES(" & _
                            WC_Data.GetStringSQLValue(obj.AdjustmentType) & ", " & _
                            WC_Data.GetStringSQLValue(obj.Descr) & ", " & _
                            WC_Data.GetStringSQLValue(obj.GLAccountNum) & ", " & _
                            WC_Data.GetStringSQLValue(obj.NormalBalance) & ", " & _
                            WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & _
                            WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & _
                            WC_Data.GetStringSQLValue(obj.DebitAccount) & ", " & _
                            WC_Data.GetStringSQLValue(obj.CreditAccount) & ", " & _
                            WC_Data.GetBooleanSQLValue(obj.CashBasis) & ", " & _
                            obj.AccountingPackageID.ToString & ", " & _
                            WC_Data.GetBooleanSQLValue(obj.ReversingEntry) & ")"

            Dim DB As New WC_Data
            ' A non-Nothing connection means the caller, such as Save, owns an open transaction,
            ' and the insert joins it. Otherwise Nothing is passed for both arguments.
            If TransactionConnection IsNot Nothing Then
                ' The value returned by the insert is stored as the object's ID, so later Update
                ' or Delete calls on this object target the new row.
                obj.AdjustmentTypeID = DB.ExecuteInsertCommand(InsertSQL, TransactionConnection, TransactionObject)
            Else
                obj.AdjustmentTypeID = DB.ExecuteInsertCommand(InsertSQL, Nothing, Nothing)
            End If
            DB.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Update(ByVal obj As WelviNo.WC_AdjustmentType, Optional ByVal TransactionConnection As System.Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As System.Data.SqlClient.SqlTransaction = Nothing)
        ' Only DateChanged is refreshed. DateCreated is written back with whatever value the
        ' object already holds, normally the value loaded by MapDataReaderToObject.
        obj.DateChanged = System.DateTime.Now.ToString

        Try
            Dim UpdateSQL As String

            ' Every column is overwritten from the object, and the row is matched on
            ' AdjustmentTypeID alone. An ID with no matching row updates nothing.
            UpdateSQL = "Update AdjustmentType Set " & _
                "AdjustmentType = " & WC_Data.GetStringSQLValue(obj.AdjustmentType) & ", " & _
                "Descr = " & WC_Data.GetStringSQLValue(obj.Descr) & ", " & _
                "GLAccountNum = " & WC_Data.GetStringSQLValue(obj.GLAccountNum) & ", " & _
                "NormalBalance = " & WC_Data.GetStringSQLValue(obj.NormalBalance) & ", " & _
                "DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & _
                "DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & _
                "DebitAccount = " & WC_Data.GetStringSQLValue(obj.DebitAccount) & ", " & _
                "CreditAccount = " & WC_Data.GetStringSQLValue(obj.CreditAccount) & ", " & _
                "CashBasis = " & WC_Data.GetBooleanSQLValue(obj.CashBasis) & ", " & _
                "AccountingPackageID = " & obj.AccountingPackageID.ToString & ", " & _
                "ReversingEntry = " & WC_Data.GetBooleanSQLValue(obj.ReversingEntry) & " " & _
                "Where AdjustmentTypeID = " & obj.AdjustmentTypeID.ToString

            Dim DB As New WC_Data
            If TransactionConnection IsNot Nothing Then
                DB.ExecuteUpdateCommand(UpdateSQL, TransactionConnection, TransactionObject)
            Else
                DB.ExecuteUpdateCommand(UpdateSQL, Nothing, Nothing)
            End If
            DB.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Delete(ByVal obj As WelviNo.WC_AdjustmentType, Optional ByVal TransactionConnection As System.Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As System.Data.SqlClient.SqlTransaction = Nothing)
        Try
            Dim DeleteSQL As String
            Dim objAdjustmentTypePromoCodeManager As New WC_AdjustmentTypePromoCodeManager
            ' The linked promo codes are looked up before the manager receives the transaction
            ' settings on the next lines, so this read does not use the caller's transaction.
            Dim objAdjustmentTypePromoCodeCollection As List(Of WelviNo.WC_AdjustmentTypePromoCode) = objAdjustmentTypePromoCodeManager.GetAdjustmentTypePromoCodesByAdjustmentTypeID(obj.AdjustmentTypeID)

            objAdjustmentTypePromoCodeManager.TransactionConnection = TransactionConnection
            objAdjustmentTypePromoCodeManager.TransactionObject = TransactionObject
            ' Each child promo-code row is deleted before the parent row below. This leaves no
            ' promo-code rows keyed to an AdjustmentTypeID that no longer exists.
            objAdjustmentTypePromoCodeCollection.ForEach(Sub(objAdjustmentTypePromoCode As WelviNo.WC_AdjustmentTypePromoCode) objAdjustmentTypePromoCodeManager.Delete(objAdjustmentTypePromoCode))
            DeleteSQL = "Delete From AdjustmentType Where AdjustmentTypeID = " & obj.AdjustmentTypeID.ToString

            Dim DB As New WC_Data
            If TransactionConnection IsNot Nothing Then
                DB.ExecuteDeleteCommand(DeleteSQL, TransactionConnection, TransactionObject)
            Else
                DB.ExecuteDeleteCommand(DeleteSQL, Nothing, Nothing)
            End If
            DB.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Save(ByVal objCollection As List(Of WelviNo.WC_AdjustmentType))
        Dim DB As New WC_Data
        ' The connection is opened here because BeginTransaction needs an open connection. Every
        ' Insert, Update and Delete in the loop then shares this connection and transaction.
        DB.Connection.Open()

        Dim Transaction As SqlClient.SqlTransaction

        Transaction = DB.Connection.BeginTransaction(System.Data.IsolationLevel.ReadUncommitted)

        Try
            For Each Obj As WelviNo.WC_AdjustmentType In objCollection
                ' An ID of 0 forces the Added state whatever the current state is. For example, an
                ' unsaved object marked Removed with ID 0 is inserted, not deleted.
                If Obj.AdjustmentTypeID = 0 Then
                    Obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If
                ' Objects in any state other than Added, Modified or Removed, such as Unchanged,
                ' fall through and issue no SQL.
                Select Case Obj.ObjectCollectionState
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(Obj, DB.Connection, Transaction)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(Obj, DB.Connection, Transaction)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(Obj, DB.Connection, Transaction)
                End Select
            Next
            Transaction.Commit()

            ' States are reset only after Commit succeeds, so a failed batch leaves every object
            ' with its pending state. The loop works through the base type, which carries the
            ' state property.
            For Each Obj As WelviNo.WC_DataStructureBase In objCollection
                Obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' On any failure the transaction and the exception are handed to
            ' WC_SQLTransaction.RollBackTransaction, so none of the batch's writes are committed.
            WC_SQLTransaction.RollBackTransaction(Transaction, ex)
        Finally
            ' Disposal runs on both success and failure, releasing the connection opened at the
            ' start.
            DB.Dispose()
        End Try
    End Sub

    Public Function GetAdjustmentTypeList(ByVal AdjustmentTypeIDs As List(Of Integer)) As List(Of WelviNo.WC_AdjustmentType)
        Dim objAdjustmentTypeCollection As New List(Of WelviNo.WC_AdjustmentType)
        Dim DB As New WC_Data

        Try
            Dim Obj As WelviNo.WC_AdjustmentType
            ' An empty ID list returns an empty collection without querying the database.
            If AdjustmentTypeIDs.Count > 0 Then
                ' The IDs are joined into an IN clause. No Order By is given, so the row order is
                ' whatever the database returns, and a repeated ID still yields its row once.
                Dim WhereSQL As String = "Select * From AdjustmentType Where AdjustmentTypeID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(AdjustmentTypeIDs, False) & ")"
                DB.OpenDataReader(WhereSQL, CommandType.Text)
                While DB.DataReader.Read
                    Obj = New WelviNo.WC_AdjustmentType
                    MapDataReaderToObject(DB.DataReader, Obj)
                    ' Run after mapping, so the snapshot holds the database values rather than the
                    ' defaults of a new object.
                    Obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objAdjustmentTypeCollection.Add(Obj)
                End While
                ' The reader is closed only inside the Count check, because it is opened only
                ' there.
                DB.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            DB.Dispose()
        End Try

        Return objAdjustmentTypeCollection
    End Function

    Public Function GetAdjustmentTypes() As List(Of WelviNo.WC_AdjustmentType)
        Dim objAdjustmentTypeCollection As New List(Of WelviNo.WC_AdjustmentType)
        Dim DB As New WC_Data

        Try
            Dim Obj As WelviNo.WC_AdjustmentType
            ' Rows come back sorted by the AdjustmentType text column, not by ID.
            Dim FullSelectSQL As String = "Select * From AdjustmentType Order By AdjustmentType "
            DB.OpenDataReader(FullSelectSQL, CommandType.Text)

            While DB.DataReader.Read
                Obj = New WelviNo.WC_AdjustmentType
                MapDataReaderToObject(DB.DataReader, Obj)
                Obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objAdjustmentTypeCollection.Add(Obj)
            End While
            DB.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            DB.Dispose()
        End Try

        Return objAdjustmentTypeCollection
    End Function

    ''' <summary>
    ''' Each property is set only when the reader has a column of that name. A query that selects
    ''' fewer columns therefore leaves the other properties at their current values. Values are
    ''' converted with CType, so a column whose value cannot convert to the property's type raises
    ''' an exception.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As System.Data.SqlClient.SqlDataReader, obj As WelviNo.WC_AdjustmentType)
        If WC_Data.DataReaderHasColumn("AdjustmentTypeID", DataReader) = True Then obj.AdjustmentTypeID = CType(WC_Data.GetDataReaderItemValue("AdjustmentTypeID", DataReader), Integer)
        If WC_Data.DataReaderHasColumn("AdjustmentType", DataReader) = True Then obj.AdjustmentType = CType(WC_Data.GetDataReaderItemValue("AdjustmentType", DataReader), String)
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then obj.Descr = CType(WC_Data.GetDataReaderItemValue("Descr", DataReader), String)
        If WC_Data.DataReaderHasColumn("GLAccountNum", DataReader) = True Then obj.GLAccountNum = CType(WC_Data.GetDataReaderItemValue("GLAccountNum", DataReader), String)
        If WC_Data.DataReaderHasColumn("NormalBalance", DataReader) = True Then obj.NormalBalance = CType(WC_Data.GetDataReaderItemValue("NormalBalance", DataReader), String)
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then obj.DateCreated = CType(WC_Data.GetDataReaderItemValue("DateCreated", DataReader), Date)
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then obj.DateChanged = CType(WC_Data.GetDataReaderItemValue("DateChanged", DataReader), Date)
        If WC_Data.DataReaderHasColumn("DebitAccount", DataReader) = True Then obj.DebitAccount = CType(WC_Data.GetDataReaderItemValue("DebitAccount", DataReader), String)
        If WC_Data.DataReaderHasColumn("CreditAccount", DataReader) = True Then obj.CreditAccount = CType(WC_Data.GetDataReaderItemValue("CreditAccount", DataReader), String)
        If WC_Data.DataReaderHasColumn("CashBasis", DataReader) = True Then obj.CashBasis = CType(WC_Data.GetDataReaderItemValue("CashBasis", DataReader), Boolean)
        If WC_Data.DataReaderHasColumn("AccountingPackageID", DataReader) = True Then obj.AccountingPackageID = CType(WC_Data.GetDataReaderItemValue("AccountingPackageID", DataReader), Integer)
        If WC_Data.DataReaderHasColumn("ReversingEntry", DataReader) = True Then obj.ReversingEntry = CType(WC_Data.GetDataReaderItemValue("ReversingEntry", DataReader), Boolean)
    End Sub
End Class
