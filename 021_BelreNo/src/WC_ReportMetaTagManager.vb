''' <summary>
''' Reads and writes ReportTag rows for WC_ReportMetaTag objects with SQL text built by
''' concatenation, using the AppManager connection string. Insert, Update and Delete each create
''' their own WC_Data and run either on a caller's connection and transaction or on their own. Save
''' drives these three inside one transaction according to each object's collection state, then
''' marks every object Unchanged after the commit. The readers map rows with MapDataReaderToObject
''' and record the loaded values as each object's original property values.
''' </summary>
Public Class WC_ReportMetaTagManager
    Public Sub New()

    End Sub

    Public Sub Insert(ByVal obj As WelviNo.WC_ReportMetaTag, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            ' The tag is quoted through GetStringSQLValue. ExecuteInsertCommand's return value is
            ' stored as ReportTagID, so the object carries the key it was given.
            Dim sqlInsertString As String = "Insert Into ReportTag(Tag)VALUES(" & WC_Data.GetStringSQLValue(obj.Tag) & ")"
            Dim DB As New WC_Data(WC_WelraNoUtilities.AppManagerConnectionString)
            ' When a connection is supplied, the command runs inside the caller's transaction;
            ' Save depends on this so all of its changes commit or roll back together.
            If TransactionConnection IsNot Nothing Then
                obj.ReportTagID = DB.ExecuteInsertCommand(sqlInsertString, TransactionConnection, TransactionObject)
            Else
                obj.ReportTagID = DB.ExecuteInsertCommand(sqlInsertString, Nothing, Nothing)
            End If
            DB.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Update(ByVal obj As WelviNo.WC_ReportMetaTag, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            ' Only Tag is rewritten, for the row whose ReportTagID equals the object's.
            Dim sqlUpdateString As String = "Update ReportTag Set Tag = " & WC_Data.GetStringSQLValue(obj.Tag) & " Where ReportTagID = " & obj.ReportTagID.ToString
            Dim DB As New WC_Data(WC_WelraNoUtilities.AppManagerConnectionString)
            If TransactionConnection IsNot Nothing Then
                DB.ExecuteUpdateCommand(sqlUpdateString, TransactionConnection, TransactionObject)
            Else
                DB.ExecuteUpdateCommand(sqlUpdateString, Nothing, Nothing)
            End If
            DB.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Delete(ByVal obj As WelviNo.WC_ReportMetaTag, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            ' The row is matched by ReportTagID alone; the Tag value plays no part.
            Dim sqlDeleteString As String = "Delete From ReportTag Where ReportTagID = " & obj.ReportTagID.ToString
            Dim DB As New WC_Data(WC_WelraNoUtilities.AppManagerConnectionString)
            If TransactionConnection IsNot Nothing Then
                DB.ExecuteDeleteCommand(sqlDeleteString, TransactionConnection, TransactionObject)
            Else
                DB.ExecuteDeleteCommand(sqlDeleteString, Nothing, Nothing)
            End If
            DB.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Save(ByVal objCollection As List(Of WelviNo.WC_ReportMetaTag))
        Dim DB As New WC_Data(WC_WelraNoUtilities.AppManagerConnectionString)
        ' The connection must be open before BeginTransaction. The transaction uses
        ' ReadUncommitted isolation.
        DB.Connection.Open()
        Dim transaction As SqlClient.SqlTransaction = DB.Connection.BeginTransaction(Data.IsolationLevel.ReadUncommitted)

        Try
            For Each obj As WelviNo.WC_ReportMetaTag In objCollection
                ' An id of 0 forces the Added state whatever state the object had. For example, a
                ' new object marked Modified is inserted rather than updated.
                If obj.ReportTagID = 0 Then
                    obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If

                ' Objects in the Unchanged state match no case and are skipped.
                Select Case obj.ObjectCollectionState
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, DB.Connection, transaction)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, DB.Connection, transaction)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, DB.Connection, transaction)
                End Select
            Next
            ' The commit comes before states are reset, so if any step throws, the objects keep
            ' their pending states.
            transaction.Commit()

            For Each obj As WelviNo.WC_ReportMetaTag In objCollection
                obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception
            ' On failure the transaction is handed to WC_SQLTransaction together with the
            ' exception, and the states are not reset.
            WC_SQLTransaction.RollBackTransaction(transaction, ex)
        Finally
            DB.Dispose()
        End Try
    End Sub

    Public Function GetReportTagList(ByVal ReportTagIDs As List(Of Integer)) As List(Of WelviNo.WC_ReportMetaTag)
        Dim objCollection As New List(Of WelviNo.WC_ReportMetaTag)

        Dim DB As New WC_Data(WC_WelraNoUtilities.AppManagerConnectionString)
        Try
            ' The requested ids are joined into an IN list.
            Dim sqlSelectString As String = "Select * From ReportTag Where ReportTagID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ReportTagIDs, False) & ")"
            DB.OpenDataReader(sqlSelectString, CommandType.Text, Nothing)
            Do While DB.DataReader.Read
                Dim obj As New WelviNo.WC_ReportMetaTag
                MapDataReaderToObject(DB.DataReader, obj)
                ' Each loaded object records its current values as its originals right after
                ' mapping.
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objCollection.Add(obj)
            Loop
            DB.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            DB.Dispose()
        End Try

        Return objCollection
    End Function

    Public Function GetReportTagList() As List(Of WelviNo.WC_ReportMetaTag)
        Dim objCollection As New List(Of WelviNo.WC_ReportMetaTag)

        Dim DB As New WC_Data(WC_WelraNoUtilities.AppManagerConnectionString)
        Try
            ' No filter is applied, so every ReportTag row is returned.
            Dim sqlSelectString As String = "Select * From ReportTag "

            DB.OpenDataReader(sqlSelectString, CommandType.Text, Nothing)
            Do While DB.DataReader.Read
                Dim obj As New WelviNo.WC_ReportMetaTag
                MapDataReaderToObject(DB.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objCollection.Add(obj)
            Loop
            DB.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            DB.Dispose()
        End Try

        Return objCollection
    End Function

    Public Function GetReportTagID(ByVal Tag As String) As Integer
        Dim ReportTagID As Integer = 0
        Dim DB As New WC_Data(WC_WelraNoUtilities.AppManagerConnectionString)
        Try
            ' The tag is trimmed before comparison, so " Sales " looks up the same row as "Sales".
            Dim sqlSelectString As String = "Select ReportTagID From ReportTag Where Tag = " & WC_Data.GetStringSQLValue(Tag.Trim)
            ReportTagID = CInt(DB.ExecuteScalarCommand(sqlSelectString, WC_Data.ExpectedType.NumberType, Nothing, Nothing))
        Catch ex As Exception
            Throw ex
        Finally
            DB.Dispose()
        End Try

        Return ReportTagID

    End Function

    ''' <summary>
    ''' Each column is mapped only if the reader contains it, so a query selecting fewer columns
    ''' leaves the other properties untouched.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WelviNo.WC_ReportMetaTag)
        If WC_Data.DataReaderHasColumn("ReportTagID", DataReader) = True Then
            obj.ReportTagID = CInt(WC_Data.GetDataReaderItemValue("ReportTagID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Tag", DataReader) = True Then
            obj.Tag = CStr(WC_Data.GetDataReaderItemValue("Tag", DataReader))
        End If
    End Sub
End Class
