' Stores and loads cart header rows in eCom_Cart, stamping creation and change times as it writes.
' Insert and Update build one statement each, and Delete clears a cart's option rows, item rows
' and cart row in that order, optionally inside a caller's transaction. Save picks one of these
' from the cart's ObjectCollectionState under a transaction it opens. GetCart reads one cart by Id
' through MapDataToObject, which is public and maps any reader that has the cart columns.
Imports System.Data.SqlClient
Imports WelviNo

Public Class WC_eCom_CartManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' Both timestamps are set to the current time before the statement is built, overwriting any
    ''' values the caller set, and they stay on obj even if the insert fails. The returned value
    ''' becomes obj.Id.
    ''' </summary>
    Public Sub Insert(obj As WC_eCom_Cart, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)

        obj.DateCreated = DateTime.Now.ToString
        obj.DateChanged = DateTime.Now.ToString
        Try
            Dim strSQL As String = "Insert Into eCom_Cart(DateCreated, DateChanged, ProfileId)" &
                                   "VALUES(" & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " &
                                             WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " &
                                             obj.ProfileId.ToString & ")"


            Dim objdata As WC_Data = InitializeDataAccessLayer()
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
    ''' Only DateChanged is refreshed. DateCreated is written back as the object holds it, so a cart
    ''' loaded by GetCart keeps its stored creation time.
    ''' </summary>
    Public Sub Update(obj As WC_eCom_Cart, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)

        obj.DateChanged = DateTime.Now.ToString
        Try
            Dim strSQL As String = "Update eCom_Cart Set DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " &
                                                "DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " &
                                                "ProfileId = " & obj.ProfileId.ToString &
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

    Public Sub Delete(cartId As Integer, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)

        Try
            Dim strSQL As String = "DELETE FROM eCom_Cart WHERE Id = @Id"
            Dim strSQLItem As String = "DELETE eCom_CartItem WHERE cartId = @Id"
            Dim strSQLItemOption As String = "DELETE eCom_CartItemOption FROM eCom_CartItemOption cio INNER JOIN eCom_CartItem ci ON ci.Id = cio.CartItemId WHERE cartId = @Id"
            Dim objdata As WC_Data = InitializeDataAccessLayer()
            objdata.AddParameterToSQLCommand("@Id", SqlDbType.Int)
            objdata.SetSQLCommandParameterValue("@Id", cartId)
            If TransactionConnection IsNot Nothing Then
                ' Options are deleted first through a join on eCom_CartItem, because once the item
                ' rows are gone the join can no longer find which options belong to this cart; the
                ' cart row goes last.
                objdata.ExecuteDeleteCommand(strSQLItemOption, TransactionConnection, TransactionObject)
                objdata.ExecuteDeleteCommand(strSQLItem, TransactionConnection, TransactionObject)
                objdata.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objdata.ExecuteDeleteCommand(strSQLItemOption, Nothing, Nothing)
                objdata.ExecuteDeleteCommand(strSQLItem, Nothing, Nothing)
                objdata.ExecuteDeleteCommand(strSQL, Nothing, Nothing)
            End If
            objdata.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Returns a new WC_eCom_Cart even when no row matches. In that case nothing is mapped, so a
    ''' caller cannot test for Nothing to detect a missing cart.
    ''' </summary>
    Public Function GetCart(id As Integer) As WelviNo.WC_eCom_Cart

        Dim obj As New WC_eCom_Cart
        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try
            Dim strSQL As String = "Select * From eCom_Cart Where Id = " & id.ToString
            objData.OpenDataReader(strSQL, CommandType.Text, Nothing)
            ' Read is called once, so only the first matching row is mapped.
            If objData.DataReader.Read() Then
                MapDataToObject(objData.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
            End If
            objData.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return obj

    End Function


    ''' <summary>
    ''' Saves one cart in its own transaction. A cart with Id 0 is inserted, a Modified one is
    ''' updated, and a Removed one is deleted with its items and options. An Unchanged cart runs no
    ''' statement, but the transaction is still committed.
    ''' </summary>
    Public Sub Save(cart As WelviNo.WC_eCom_Cart)

        Dim objData As WC_Data = InitializeDataAccessLayer()
        objData.Connection.Open()
        Dim objTrans As SqlTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            If cart.Id = 0 Then cart.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
            Select Case cart.ObjectCollectionState
                Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                    Insert(cart, objData.Connection, objTrans)

                Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                    Update(cart, objData.Connection, objTrans)

                Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                    Delete(cart.Id, objData.Connection, objTrans)

            End Select
            objTrans.Commit()
            ' The state goes back to Unchanged only after the commit succeeds; on failure the cart
            ' keeps its state.
            cart.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged

        Catch ex As Exception
            ' The open transaction and the exception go to WC_SQLTransaction.RollBackTransaction,
            ' and Finally disposes objData.
            WC_SQLTransaction.RollBackTransaction(objTrans, ex)
        Finally
            objData.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Reads the profile key from a column named ProfileID and assigns the two date columns as the
    ''' reader returns them, without conversion.
    ''' </summary>
    Public Sub MapDataToObject(DataReader As System.Data.SqlClient.SqlDataReader, obj As WelviNo.WC_eCom_Cart)

        If WC_Data.DataReaderHasColumn("Id", DataReader) = True Then obj.Id = CInt(WC_Data.GetDataReaderItemValue("Id", DataReader))
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then obj.ProfileId = CInt(WC_Data.GetDataReaderItemValue("ProfileID", DataReader))
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then obj.DateCreated = WC_Data.GetDataReaderItemValue("DateCreated", DataReader)
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then obj.DateChanged = WC_Data.GetDataReaderItemValue("DateChanged", DataReader)

    End Sub

End Class
