' Persists cart item rows in eCom_CartItem and loads them back for one cart. Insert, Update and
' Delete each build one statement and run it on a fresh WC_Data. They run inside a caller's
' connection and transaction when one is given. Save sends each item to one of them by its
' ObjectCollectionState, all under a single transaction it opens itself. GetCartItems maps each
' row through MapDataReaderToObject and records the mapped values as the item's originals.
Imports System.Data.SqlClient
Imports WelviNo

Public Class WC_eCom_CartItemManager
    Inherits WC_DataManagerBase


    ''' <summary>
    ''' Adds one row from the item's values and stores the value returned by ExecuteInsertCommand in
    ''' obj.Id, so the same object can later be updated or deleted by that Id.
    ''' </summary>
    Public Sub Insert(obj As WC_eCom_CartItem, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)

        Try
            Dim strSQL As String = "Insert Into eCom_CartItem(CartId, eComItemId, Quantity, Price)" &
                                   "VALUES(" & obj.CartId.ToString & "," &
                                             obj.eComItemId.ToString & "," &
                                             obj.Quantity.ToString & "," &
                                             obj.Price.ToString & ")"

            Dim objdata As WC_Data = InitializeDataAccessLayer()
            ' Only TransactionConnection decides the branch; when it is Nothing, both connection
            ' and transaction are passed as Nothing, even if a TransactionObject was supplied.
            If TransactionConnection IsNot Nothing Then
                obj.Id = objdata.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                obj.Id = objdata.ExecuteInsertCommand(strSQL, Nothing, Nothing)
            End If
            objdata.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Overwrites all four data columns of the row matched by obj.Id, so obj.Id must already hold
    ''' the row's key, as set by Insert or by GetCartItems.
    ''' </summary>
    Public Sub Update(obj As WC_eCom_CartItem, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)

        Try
            Dim strSQL As String = "Update eCom_CartItem Set CartId = " & obj.CartId.ToString & ", " &
                                                "eComItemId = " & obj.eComItemId.ToString & ", " &
                                                "Quantity = " & obj.Quantity.ToString & ", " &
                                                "Price = " & obj.Price.ToString &
                                    " Where Id = " & obj.Id.ToString


            Dim objdata As WC_Data = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                objdata.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objdata.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            End If
            objdata.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Removes one cart item together with every eCom_CartItemOption row whose CartItemId equals
    ''' the given id.
    ''' </summary>
    Public Sub Delete(cartItemId As Integer, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)

        Try
            Dim strSQL As String = "DELETE FROM eCom_CartItem WHERE Id = @Id"
            Dim strSQLException As String = "DELETE FROM eCom_CartItemOption WHERE CartItemId = @Id"

            Dim objdata As WC_Data = InitializeDataAccessLayer()
            ' The single @Id parameter is bound once on this WC_Data and serves both delete
            ' statements below.
            objdata.AddParameterToSQLCommand("@Id", SqlDbType.Int)
            objdata.SetSQLCommandParameterValue("@Id", cartItemId)
            If TransactionConnection IsNot Nothing Then
                ' Option rows go first so that no eCom_CartItemOption row is left pointing at an
                ' item row that no longer exists.
                objdata.ExecuteDeleteCommand(strSQLException, TransactionConnection, TransactionObject)
                objdata.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objdata.ExecuteDeleteCommand(strSQLException, Nothing, Nothing)
                objdata.ExecuteDeleteCommand(strSQL, Nothing, Nothing)
            End If
            objdata.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Writes a batch in one transaction. For a list holding a new item (Id 0), a Modified item
    ''' with Id 5 and a Removed item with Id 7, it inserts the first, updates row 5 and deletes row
    ''' 7 in list order, then commits once. Items in any other state run no statement.
    ''' </summary>
    Public Sub Save(objCollection As List(Of WelviNo.WC_eCom_CartItem))

        Dim objData As WC_Data = InitializeDataAccessLayer()
        objData.Connection.Open()
        Dim objTrans As SqlTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            Dim obj As WC_eCom_CartItem
            For Each obj In objCollection
                ' An Id of 0 means the row was never stored, so the item is inserted whatever
                ' state it carried before.
                If obj.Id = 0 Then obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, objData.Connection, objTrans)

                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, objData.Connection, objTrans)

                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj.Id, objData.Connection, objTrans)

                End Select
            Next
            ' States are reset to Unchanged only after Commit succeeds, so a failed batch marks no
            ' item Unchanged.
            objTrans.Commit()
            For Each obj In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception

            ' The open transaction and the caught exception are both handed to
            ' WC_SQLTransaction.RollBackTransaction; Finally still disposes objData.
            WC_SQLTransaction.RollBackTransaction(objTrans, ex)
        Finally
            objData.Dispose()
        End Try


    End Sub


    ''' <summary>
    ''' Returns every item of one cart as a WC_ObservableCollection, which is empty when the cart
    ''' has no rows.
    ''' </summary>
    Public Function GetCartItems(cartId As Integer) As IEnumerable(Of WC_eCom_CartItem)

        Dim lstResults As New WC_ObservableCollection(Of WC_eCom_CartItem)
        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try
            Dim strSQL As String = "Select * From eCom_CartItem Where CartId =" & cartId.ToString
            objData.OpenDataReader(strSQL, CommandType.Text, Nothing)
            Do While objData.DataReader.Read()
                Dim obj As New WC_eCom_CartItem
                MapDataReaderToObject(objData.DataReader, obj)
                ' Marks the just-mapped values as the object's original values, so later edits are
                ' measured against what was read.
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                lstResults.Add(obj)
            Loop
            objData.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return lstResults

    End Function


    ''' <summary>
    ''' Copies each column only when the reader has it; a result set lacking a column leaves that
    ''' property as the new object held it. Price is converted with CDbl and the other columns with
    ''' CInt.
    ''' </summary>
    Private Sub MapDataReaderToObject(dataReader As SqlClient.SqlDataReader, ByVal obj As WC_eCom_CartItem)

        If WC_Data.DataReaderHasColumn("Id", dataReader) = True Then obj.Id = CInt(WC_Data.GetDataReaderItemValue("Id", dataReader))
        If WC_Data.DataReaderHasColumn("CartId", dataReader) = True Then obj.CartId = CInt(WC_Data.GetDataReaderItemValue("CartId", dataReader))
        If WC_Data.DataReaderHasColumn("eComItemId", dataReader) = True Then obj.eComItemId = CInt(WC_Data.GetDataReaderItemValue("eComItemId", dataReader))
        If WC_Data.DataReaderHasColumn("Quantity", dataReader) = True Then obj.Quantity = CInt(WC_Data.GetDataReaderItemValue("Quantity", dataReader))
        If WC_Data.DataReaderHasColumn("Price", dataReader) = True Then obj.Price = CDbl(WC_Data.GetDataReaderItemValue("Price", dataReader))

    End Sub

End Class
