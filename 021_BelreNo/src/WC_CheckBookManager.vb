' Stores checkbook records in the CheckBooks table and reads them back as WC_CheckBook objects or
' as a DataTable. Insert, Update and Delete each build one SQL text statement from the object's
' fields. Each runs it through its own WC_Data instance, and joins a caller's connection and
' transaction when one is passed. Save opens one connection and transaction, sends each object to
' one of those three methods according to its collection state, and commits. It then marks every
' object Unchanged, or hands the transaction and the exception to
' WC_SQLTransaction.RollBackTransaction. The list reader fills objects through
' MapDataReaderToObject.
Imports System.Data.SqlClient
Imports WelviNo

Public Class WC_CheckBookManager

    Public Sub Insert(ByVal obj As WC_CheckBook, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            ' String fields go through WC_Data.GetStringSQLValue, while BankID is written as the
            ' text of its integer value.
            Dim sql As String = "Insert Into CheckBooks(CheckbookName, BankID, BankAccountNumber, MDGPCheckbookID)" & _
                                "VALUES(" & WC_Data.GetStringSQLValue(obj.CheckbookName) & ", " & _
                                            obj.BankID.ToString & ", " & _
                                            WC_Data.GetStringSQLValue(obj.BankAccountNumber) & ", " & _
                                            WC_Data.GetStringSQLValue(obj.MDGPCheckbookID) & ")"

            Dim dao As New WC_Data("")
            ' A passed connection makes the statement run inside the caller's transaction, which
            ' is how Save keeps every statement in one unit.
            If Not TransactionConnection Is Nothing Then
                ' The value returned by ExecuteInsertCommand becomes the object's CheckbookID, so
                ' a later Update or Delete of the same object targets the new row.
                obj.CheckbookID = dao.ExecuteInsertCommand(sql, TransactionConnection, TransactionObject)
            Else
                obj.CheckbookID = dao.ExecuteInsertCommand(sql, Nothing, Nothing)
            End If

            dao.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Update(ByVal obj As WC_CheckBook, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            ' Every editable column is rewritten, whether it changed or not, and the row is found
            ' by CheckbookID, which this statement never alters.
            Dim sql As String = "Update CheckBooks Set CheckbookName = " & WC_Data.GetStringSQLValue(obj.CheckbookName) & ", " & _
                                        "BankID = " & obj.BankID.ToString & ", " & _
                                        "BankAccountNumber = " & WC_Data.GetStringSQLValue(obj.BankAccountNumber) & ", " & _
                                        "MDGPCheckbookID = " & WC_Data.GetStringSQLValue(obj.MDGPCheckbookID) & " " & _
                                "Where CheckbookID = " & obj.CheckbookID.ToString

            Dim dao As New WC_Data("")
            If Not TransactionConnection Is Nothing Then
                dao.ExecuteUpdateCommand(sql, TransactionConnection, TransactionObject)
            Else
                dao.ExecuteUpdateCommand(sql, Nothing, Nothing)
            End If
            dao.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Delete(ByVal obj As WC_CheckBook, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            ' Only CheckbookID is used, so the other fields of obj can hold any values.
            Dim sql As String = "Delete From CheckBooks Where CheckbookID = " & obj.CheckbookID.ToString

            Dim dao As New WC_Data("")
            If Not TransactionConnection Is Nothing Then
                dao.ExecuteDeleteCommand(sql, TransactionConnection, TransactionObject)
            Else
                dao.ExecuteDeleteCommand(sql, Nothing, Nothing)
            End If
            dao.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The transaction is begun at the ReadUncommitted isolation level on a connection opened here,
    ''' and it is shared by every Insert, Update and Delete call in the loop.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_CheckBook))
        Dim dao As New WC_Data("")
        dao.Connection.Open()
        Dim SqlTransactionObject As SqlTransaction = dao.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try

            For Each obj As WC_CheckBook In objCollection
                ' An ID of 0 marks a row that was never inserted, so the stored state is
                ' overridden. For example, an object with ID 0 marked Modified is inserted, not
                ' updated. An object left Unchanged matches no Case and sends no statement.
                If obj.CheckbookID = 0 Then
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Me.Insert(obj, dao.Connection, SqlTransactionObject)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Me.Update(obj, dao.Connection, SqlTransactionObject)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Me.Delete(obj, dao.Connection, SqlTransactionObject)
                End Select

            Next
            ' States are reset only after the commit, so if any statement or the commit throws,
            ' every object keeps the state it had. Removed objects are also set to Unchanged here.
            SqlTransactionObject.Commit()
            For Each obj As WC_CheckBook In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            WC_SQLTransaction.RollBackTransaction(SqlTransactionObject, ex)
        Finally

            ' The Finally block disposes the WC_Data instance after either a commit or a rollback.
            dao.Dispose()
        End Try
    End Sub

    Public Function GetCheckBooksList(ByVal CheckbookIDs As List(Of Integer)) As List(Of WC_CheckBook)
        Dim checkbooks As New List(Of WC_CheckBook)

        Dim dao As New WC_Data("")
        Try

            ' An empty ID list returns an empty list without querying, which also avoids sending
            ' an empty IN () list that SQL Server rejects.
            If CheckbookIDs.Count > 0 Then
                Dim sql As String
                sql = "Select * From CheckBooks Where CheckbookID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(CheckbookIDs, False) & ")"
                dao.OpenDataReader(sql, CommandType.Text, Nothing)
                Do While dao.DataReader.Read
                    Dim obj As New WC_CheckBook
                    MapDataReaderToObject(dao.DataReader, obj)
                    ' Records the loaded values as the object's original property values before it
                    ' is added to the result.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    checkbooks.Add(obj)
                Loop
                dao.CloseDataReader()
            End If

        Catch ex As Exception
            Throw ex
        Finally
            dao.Dispose()
        End Try

        Return checkbooks
    End Function

    ''' <summary>
    ''' Builds a two-column table of IDs and names sorted by name. It is shaped first so that Fill
    ''' adds its rows to these typed columns.
    ''' </summary>
    Public Function GetCheckbooks(Optional IncludeBlankRow As Boolean = True) As DataTable
        Dim dt As New DataTable("Accounts")
        Try
            Dim CheckbookIDColumn As New DataColumn("CheckbookID", GetType(Integer))
            Dim CheckbookNameColumn As New DataColumn("CheckbookName", GetType(String))
            Dim DA As SqlClient.SqlDataAdapter
            Dim dao As New WC_Data("")
            dt.Columns.Add(CheckbookIDColumn)
            dt.Columns.Add(CheckbookNameColumn)

            ' The blank row is added before Fill, so it is the first row, with ID 0 and an empty
            ' name.
            If IncludeBlankRow Then
                Dim dr As DataRow = dt.NewRow
                dr("CheckbookID") = 0
                dr("CheckbookName") = ""
                dt.Rows.Add(dr)
            End If

            Dim sql As String = "Select CheckbookID, CheckbookName From Checkbooks Order By CheckbookName"
            DA = dao.GetDataAdapter(sql, Nothing, Nothing, CommandType.Text, Nothing)
            DA.Fill(dt)
            dao.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

        Return dt
    End Function

    Public Function GetMDGPCheckbookID(ByVal CheckBookID As Integer) As String
        Dim sIDNumber As String = ""

        Try
            Dim dao As New WC_Data("")
            ' The scalar result is turned into a string with ToString before it is returned.
            sIDNumber = dao.ExecuteScalarCommand("Select MDGPCheckbookID from Checkbooks Where CheckbookID = " & CheckBookID.ToString,
                                                  WC_Data.ExpectedType.StringType, Nothing, Nothing).ToString
            dao.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

        Return sIDNumber
    End Function

    ''' <summary>
    ''' Each column is copied only if the reader has it, so the method works for Select * and for
    ''' narrower selects. Properties with no matching column keep their current values.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_CheckBook)
        If WC_Data.DataReaderHasColumn("CheckbookID", DataReader) = True Then
            obj.CheckbookID = CType(WC_Data.GetDataReaderItemValue("CheckbookID", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("CheckbookName", DataReader) = True Then
            obj.CheckbookName = CType(WC_Data.GetDataReaderItemValue("CheckbookName", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("BankID", DataReader) = True Then
            obj.BankID = CType(WC_Data.GetDataReaderItemValue("BankID", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("BankAccountNumber", DataReader) = True Then
            obj.BankAccountNumber = CType(WC_Data.GetDataReaderItemValue("BankAccountNumber", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("MDGPCheckbookID", DataReader) = True Then
            obj.MDGPCheckbookID = CType(WC_Data.GetDataReaderItemValue("MDGPCheckbookID", DataReader), String)
        End If
    End Sub

End Class
