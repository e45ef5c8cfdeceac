' Stores and loads AdUnitType rows, each with a name, description and inactive flag. Insert,
' Update and Delete build one SQL statement per object and run it through a new WC_Data, either
' alone or on a connection and transaction supplied by the caller. Save runs a list of items
' through those three methods inside one transaction chosen by each item's collection state. After
' committing, it marks every item Unchanged. GetAdUnitTypeList reads rows by key, fills objects
' through MapDataReaderToObject, and records the loaded values as originals.
Imports WelviNo

Public Class WC_AdUnitTypeManager

    Public Sub Insert(ByVal obj As WC_AdUnitType,
                      Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing,
                      Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            ' Text and flag values go through GetStringSQLValue and GetBooleanSQLValue rather than
            ' ToString. The key column is left out because its value comes back from
            ' ExecuteInsertCommand.
            Dim strSQL As String = "Insert Into AdUnitType(AdUnitType, Descr, Inactive)VALUES(" & WC_Data.GetStringSQLValue(obj.AdUnitType) & ", " & WC_Data.GetStringSQLValue(obj.Descr) & ", " & WC_Data.GetBooleanSQLValue(obj.Inactive) & ")"
            Dim objData As New WC_Data("")
            If Not TransactionConnection Is Nothing Then
                ' The key here is AdUnitTypeID, not ID, and it receives the value
                ' ExecuteInsertCommand returns.
                obj.AdUnitTypeID = objData.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                obj.AdUnitTypeID = objData.ExecuteInsertCommand(strSQL)
            End If
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Sub Update(ByVal obj As WC_AdUnitType,
                      Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing,
                      Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            ' All three data columns are rewritten on every update, and the row is matched by
            ' AdUnitTypeID alone.
            Dim strSQL As String = "Update AdUnitType Set AdUnitType = " & WC_Data.GetStringSQLValue(obj.AdUnitType) & ", Descr = " & WC_Data.GetStringSQLValue(obj.Descr) & ", Inactive = " & WC_Data.GetBooleanSQLValue(obj.Inactive) & " Where AdUnitTypeID = " & obj.AdUnitTypeID.ToString()
            Dim objData As New WC_Data("")
            If Not TransactionConnection Is Nothing Then
                objData.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteUpdateCommand(strSQL)
            End If
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Sub Delete(ByVal obj As WC_AdUnitType,
                      Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing,
                      Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            ' Only AdUnitTypeID decides which row is removed.
            Dim strSQL As String = "Delete From AdUnitType Where AdUnitTypeID = " & obj.AdUnitTypeID.ToString()
            Dim objData As New WC_Data("")
            If Not TransactionConnection Is Nothing Then
                objData.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteDeleteCommand(strSQL)
            End If
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Routes each item by its state on one shared connection and transaction, then commits only
    ''' after every item has run.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_AdUnitType))
        Dim objData As New WC_Data("")
        ' The connection is opened first because BeginTransaction needs an open connection.
        objData.Connection.Open()

        Dim objTransaction As SqlClient.SqlTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            For Each obj As WC_AdUnitType In objCollection
                ' A zero AdUnitTypeID forces the item to state 0, so an unsaved item marked 1 or 2
                ' is inserted instead.
                If obj.AdUnitTypeID = 0 Then obj.ObjectCollectionState = 0
                Select Case obj.ObjectCollectionState
                    Case 0
                        '0="Add"
                        Insert(obj, objData.Connection, objTransaction)
                    Case 1
                        '1="Update"
                        Update(obj, objData.Connection, objTransaction)
                    Case 2
                        '2="Delete"
                        Delete(obj, objData.Connection, objTransaction)
                    Case Else
                        'Do nothing
                End Select
            Next
            ' Nothing is committed until the whole list has run without an exception.
            objTransaction.Commit()
            For Each obj As WC_AdUnitType In objCollection
                ' Reset happens only after the commit; on failure, items keep their pending
                ' states.
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' No rethrow follows; what happens to the exception next depends on
            ' RollBackTransaction.
            WC_SQLTransaction.RollBackTransaction(objTransaction, ex)
        Finally
            objData.Dispose()
        End Try
    End Sub

    Public Function GetAdUnitTypeList(ByVal AdUnitTypeIDs As List(Of Integer)) As List(Of WC_AdUnitType)
        Dim oReturn As New List(Of WC_AdUnitType)
        Dim objData As New WC_Data("")
        Dim strSQL As String
        Try
            ' An empty key list returns an empty result with no query, so no empty IN () clause is
            ' built.
            If AdUnitTypeIDs.Count > 0 Then
                strSQL = "Select * From AdUnitType Where AdUnitTypeID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(AdUnitTypeIDs) & ")"
                objData.OpenDataReader(strSQL)
                Do While objData.DataReader.Read
                    Dim obj As New WC_AdUnitType
                    Call MapDataReaderToObject(objData.DataReader, obj)
                    ' Runs after all four columns are mapped, so the originals reflect this row as
                    ' read.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    oReturn.Add(obj)
                Loop
                objData.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return oReturn
    End Function

    ''' <summary>
    ''' Reads the current row only. Any column missing from the reader leaves its property
    ''' unchanged.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_AdUnitType)
        If WC_Data.DataReaderHasColumn("AdUnitTypeID", DataReader) = True Then
            obj.AdUnitTypeID = WC_Data.GetDataReaderItemValue("AdUnitTypeID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("AdUnitType", DataReader) = True Then
            obj.AdUnitType = WC_Data.GetDataReaderItemValue("AdUnitType", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then
            obj.Descr = WC_Data.GetDataReaderItemValue("Descr", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Inactive", DataReader) = True Then
            obj.Inactive = WC_Data.GetDataReaderItemValue("Inactive", DataReader)
        End If
    End Sub

End Class
