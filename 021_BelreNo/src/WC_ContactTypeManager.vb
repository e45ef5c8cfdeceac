' Moves contact-type records between WelviNo.WC_ContactType objects and the ContactType table,
' where the ContactType column acts as the row key. Every operation gets its data layer from
' InitializeDataAccessLayer. Insert, Update and Delete either join a caller's connection and
' transaction or run alone. Save drives all three inside a single transaction according to each
' object's collection state. GetContactTypeList and GetContactTypes both pass rows through
' MapDataReaderToObject and record the loaded values as originals.
Imports System.Data.SqlClient

Public Class WC_ContactTypeManager
    Inherits WC_DataManagerBase

#Region " Operations "
    ''' <summary>
    ''' Only Descr and the two freshly stamped dates are inserted. The value returned by
    ''' ExecuteInsertCommand is stored in ContactType, the property that Update, Delete and Save use
    ''' as the key.
    ''' </summary>
    Public Sub Insert(ByVal obj As WelviNo.WC_ContactType, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        obj.DateCreated = System.DateTime.Now.ToString
        obj.DateChanged = System.DateTime.Now.ToString
        Try
            Dim insertCmd As String = "Insert Into ContactType(Descr, DateCreated, DateChanged)VALUES(" & _
                WC_Data.GetStringSQLValue(obj.Descr, 150) & ", " & _
                WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & _
                WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ")"

            Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
            ' The branch depends only on the connection; a caller sharing a transaction must pass
            ' the transaction along with it.
            If TransactionConnection IsNot Nothing Then
                obj.ContactType = DataAccessLayer.ExecuteInsertCommand(insertCmd, TransactionConnection, TransactionObject)
            Else
                obj.ContactType = DataAccessLayer.ExecuteInsertCommand(insertCmd, Nothing, Nothing)
            End If
            DataAccessLayer.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Only DateChanged is refreshed here. DateCreated is written back from the object, and the row
    ''' is found by ContactType.
    ''' </summary>
    Public Sub Update(ByVal obj As WelviNo.WC_ContactType, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        obj.DateChanged = System.DateTime.Now.ToString

        Try
            Dim UpdateCmd As String = "Update ContactType Set Descr = " & WC_Data.GetStringSQLValue(obj.Descr, 150) & ", " & _
                "DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & _
                "DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & " " & _
                "Where ContactType = " & obj.ContactType.ToString

            Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                DataAccessLayer.ExecuteUpdateCommand(UpdateCmd, TransactionConnection, TransactionObject)
            Else
                DataAccessLayer.ExecuteUpdateCommand(UpdateCmd, Nothing, Nothing)
            End If
            DataAccessLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Delete(ByVal obj As WelviNo.WC_ContactType, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            ' Only the ContactType key is used; Descr and the dates play no part.
            Dim DeleteCmd As String = "Delete From ContactType Where ContactType = " & obj.ContactType.ToString
            Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                DataAccessLayer.ExecuteDeleteCommand(DeleteCmd, TransactionConnection, TransactionObject)
            Else
                DataAccessLayer.ExecuteDeleteCommand(DeleteCmd, Nothing, Nothing)
            End If

            DataAccessLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Save(ByVal objCollection As List(Of WelviNo.WC_ContactType))
        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
        ' Opening the connection first is required for BeginTransaction. Every statement below
        ' shares this connection and transaction, so the whole list commits or rolls back as one
        ' unit.
        DataAccessLayer.Connection.Open()

        Dim TransactionObject As SqlTransaction
        TransactionObject = DataAccessLayer.Connection.BeginTransaction(Data.IsolationLevel.ReadUncommitted)

        Try
            For Each row In objCollection
                ' A ContactType of 0 marks an unsaved row, which is inserted even if it was marked
                ' Modified or Removed. Unchanged rows match no case and are skipped.
                If row.ContactType = 0 Then
                    row.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If

                Select Case row.ObjectCollectionState
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(row, DataAccessLayer.Connection, TransactionObject)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(row, DataAccessLayer.Connection, TransactionObject)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(row, DataAccessLayer.Connection, TransactionObject)
                End Select
            Next

            TransactionObject.Commit()

            ' States reset to Unchanged only after a successful Commit, so a failed save leaves
            ' every state as it was for a retry.
            For Each row In objCollection
                row.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception
            ' The first failure ends the loop, and the transaction and exception go to
            ' WC_SQLTransaction.RollBackTransaction.
            WC_SQLTransaction.RollBackTransaction(TransactionObject, ex)
        Finally
            DataAccessLayer.Dispose()
        End Try
    End Sub
#End Region

#Region "Public Instance Data Retrieval"

    Public Function GetContactTypeList(ByVal ContactTypes As List(Of Integer)) As List(Of WelviNo.WC_ContactType)
        Dim objList As New List(Of WelviNo.WC_ContactType)
        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()

        Try
            ' An empty key list returns an empty result without querying, because "in ()" would
            ' not be valid SQL.
            If ContactTypes.Count > 0 Then
                Dim sqlCmd As String = "Select * From ContactType Where ContactType in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ContactTypes, False) & ")"
                DataAccessLayer.OpenDataReader(sqlCmd, CommandType.Text, Nothing)
                While DataAccessLayer.DataReader.Read
                    Dim d As New WelviNo.WC_ContactType
                    MapDataReaderToObject(DataAccessLayer.DataReader, d)

                    ' Marking these values as the originals gives later edits a baseline to
                    ' compare against.
                    d.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

                    objList.Add(d)
                End While
                DataAccessLayer.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            DataAccessLayer.Dispose()
        End Try

        Return objList
    End Function

    ''' <summary>
    ''' No Where clause is used, so every ContactType row is returned, in whatever order the
    ''' database yields.
    ''' </summary>
    Public Function GetContactTypes() As List(Of WelviNo.WC_ContactType)
        Dim objList As New List(Of WelviNo.WC_ContactType)
        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()

        Try
            Dim sqlCmd As String = "Select * From ContactType"
            DataAccessLayer.OpenDataReader(sqlCmd, CommandType.Text, Nothing)
            While DataAccessLayer.DataReader.Read
                Dim d As New WelviNo.WC_ContactType
                MapDataReaderToObject(DataAccessLayer.DataReader, d)

                d.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

                objList.Add(d)
            End While
            DataAccessLayer.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            DataAccessLayer.Dispose()
        End Try

        Return objList
    End Function

    Public Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WelviNo.WC_ContactType)
        ' Each property is assigned only if the reader has that column, so partial selects leave
        ' the other properties as they were.
        If WC_Data.DataReaderHasColumn("ContactType", DataReader) = True Then
            obj.ContactType = WC_Data.GetDataReaderItemValue("ContactType", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then
            obj.Descr = WC_Data.GetDataReaderItemValue("Descr", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then
            obj.DateCreated = WC_Data.GetDataReaderItemValue("DateCreated", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then
            obj.DateChanged = WC_Data.GetDataReaderItemValue("DateChanged", DataReader)
        End If
    End Sub


#End Region

End Class
