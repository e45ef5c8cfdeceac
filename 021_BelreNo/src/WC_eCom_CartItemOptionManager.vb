' Persists the options chosen for a cart item in eCom_CartItemOption, keeping both the option ids
' and their titles on each row. Insert, Update and Delete build one statement each and run it on a
' new WC_Data, inside the caller's connection and transaction when one is given. Save routes each
' option to one of these methods by its ObjectCollectionState within one transaction it owns.
' GetCartItemOptions loads the options of one cart item and records the loaded values as
' originals. The cart item and cart managers also delete these rows directly before they remove
' their own rows.
Imports System.Data.SqlClient
Imports WelviNo

Public Class WC_eCom_CartItemOptionManager
    Inherits WC_DataManagerBase


    ''' <summary>
    ''' Title columns pass through WC_Data.GetStringSQLValue before they go into the statement,
    ''' while the numeric ids are written with ToString; the value returned by the insert becomes
    ''' obj.Id.
    ''' </summary>
    Public Sub Insert(obj As WC_eCom_CartItemOption, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)

        Try
            Dim strSQL As String = "Insert Into eCom_CartItemOption(CartItemId, OptionTypeId, OptionTypeTitle, OptionId, OptionTitle)" &
                                   "VALUES(" & obj.CartItemId.ToString & "," &
                                             obj.OptionTypeId.ToString & "," &
                                             WC_Data.GetStringSQLValue(obj.OptionTypeTitle) & "," &
                                             obj.OptionId.ToString & "," &
                                             WC_Data.GetStringSQLValue(obj.OptionTitle) & ")"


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
    ''' Rewrites all five data columns of the row matched by obj.Id, so the option must already
    ''' carry the key set by Insert or read by GetCartItemOptions.
    ''' </summary>
    Public Sub Update(obj As WC_eCom_CartItemOption, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)

        Try
            Dim strSQL As String = "Update eCom_CartItemOption Set CartItemId = " & obj.CartItemId.ToString & ", " &
                                                "OptionTypeId = " & obj.OptionTypeId.ToString & ", " &
                                                "OptionTypeTitle = " & WC_Data.GetStringSQLValue(obj.OptionTypeTitle) & ", " &
                                                "OptionId = " & obj.OptionId.ToString & ", " &
                                                "OptionTitle = " & WC_Data.GetStringSQLValue(obj.OptionTitle) &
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

    Public Sub Delete(obj As WC_eCom_CartItemOption, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)

        Try
            Dim strSQL As String = "DELETE FROM eCom_CartItemOption WHERE Id = @Id"

            Dim objdata As WC_Data = InitializeDataAccessLayer()
            objdata.AddParameterToSQLCommand("@Id", SqlDbType.Int)
            objdata.SetSQLCommandParameterValue("@Id", obj.Id)
            If TransactionConnection IsNot Nothing Then
                objdata.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objdata.ExecuteDeleteCommand(strSQL, Nothing, Nothing)
            End If
            objdata.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Applies a batch of option changes in one transaction. For a list with a new option and a
    ''' Removed option with Id 12, it inserts the first, deletes row 12 and then commits once.
    ''' Options in any other state produce no statement.
    ''' </summary>
    Public Sub Save(objCollection As List(Of WelviNo.WC_eCom_CartItemOption))

        Dim objData As WC_Data = InitializeDataAccessLayer()
        objData.Connection.Open()
        Dim objTrans As SqlTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            Dim obj As WC_eCom_CartItemOption
            For Each obj In objCollection
                ' A zero Id means the option was never stored, so it is inserted whatever state it
                ' held.
                If obj.Id = 0 Then obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, objData.Connection, objTrans)

                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, objData.Connection, objTrans)

                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, objData.Connection, objTrans)

                End Select
            Next
            ' States become Unchanged only after Commit, so a failed batch marks no option
            ' Unchanged.
            objTrans.Commit()
            For Each obj In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception

            ' On any failure, the open transaction and the exception go to
            ' WC_SQLTransaction.RollBackTransaction, and objData is disposed in Finally.
            WC_SQLTransaction.RollBackTransaction(objTrans, ex)
        Finally
            objData.Dispose()
        End Try


    End Sub


    ''' <summary>
    ''' The parameter is the CartItemId of the parent item; the result is empty when that item has
    ''' no options.
    ''' </summary>
    Public Function GetCartItemOptions(intItemTableUniqueID As Integer) As IEnumerable(Of WC_eCom_CartItemOption)

        Dim lstResults As New WC_ObservableCollection(Of WC_eCom_CartItemOption)
        Dim objData As WC_Data = InitializeDataAccessLayer()

        Try
            Dim strSQL As String = "Select * From eCom_CartItemOption Where CartItemId =" & intItemTableUniqueID.ToString
            objData.OpenDataReader(strSQL, CommandType.Text, Nothing)
            Do While objData.DataReader.Read()
                Dim obj As New WC_eCom_CartItemOption
                MapDataReaderToObject(objData.DataReader, obj)
                ' Records the loaded values as originals, so later edits can be told apart from
                ' what came from the table.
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
    ''' Each column is copied only if the reader has it. The two title columns are assigned as
    ''' returned, with no conversion, while the id columns go through CInt.
    ''' </summary>
    Private Sub MapDataReaderToObject(dataReader As SqlClient.SqlDataReader, ByVal obj As WC_eCom_CartItemOption)

        If WC_Data.DataReaderHasColumn("Id", dataReader) = True Then obj.Id = CInt(WC_Data.GetDataReaderItemValue("Id", dataReader))
        If WC_Data.DataReaderHasColumn("CartItemId", dataReader) = True Then obj.CartItemId = CInt(WC_Data.GetDataReaderItemValue("CartItemId", dataReader))
        If WC_Data.DataReaderHasColumn("OptionTypeId", dataReader) = True Then obj.OptionTypeId = CInt(WC_Data.GetDataReaderItemValue("OptionTypeId", dataReader))
        If WC_Data.DataReaderHasColumn("OptionTypeTitle", dataReader) = True Then obj.OptionTypeTitle = WC_Data.GetDataReaderItemValue("OptionTypeTitle", dataReader)
        If WC_Data.DataReaderHasColumn("OptionId", dataReader) = True Then obj.OptionId = CInt(WC_Data.GetDataReaderItemValue("OptionId", dataReader))
        If WC_Data.DataReaderHasColumn("OptionTitle", dataReader) = True Then obj.OptionTitle = WC_Data.GetDataReaderItemValue("OptionTitle", dataReader)

    End Sub

End Class
