' Moves address-type records between WelviNo.WC_AddressType objects and the AddressType table by
' building SQL text and running it through WC_Data. Insert, Update and Delete each create their
' own WC_Data. Each one either joins a connection and transaction passed in by the caller or runs
' on its own. Save drives all three inside one transaction, choosing the operation from each
' object's collection state. Reads pass every row through MapDataReaderToObject and then mark the
' loaded values as the object's original values, and two lookups return the ID for an address type
' name.
Imports System.Data.SqlClient

Public Class WC_AddressTypeManager
    Inherits WC_DataManagerBase


#Region " Operations "
    ''' <summary>
    ''' Both dates are set to the current time as a string before the statement is built, so the
    ''' object and the new row carry the same values. The value returned by ExecuteInsertCommand
    ''' becomes AddressTypeID, so after this call the object holds the key that Update and Delete
    ''' use.
    ''' </summary>
    Public Sub Insert(ByVal obj As WelviNo.WC_AddressType, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        obj.DateCreated = System.DateTime.Now.ToString
        obj.DateChanged = System.DateTime.Now.ToString
        Try
            Dim insertCmd As String = "Insert Into AddressType(AddressType, Descr, DateCreated, DateChanged, BillingDefault, MailingDefault)" & _
                "VALUES(" & WC_Data.GetStringSQLValue(obj.AddressType, 50) & ", " & _
                WC_Data.GetStringSQLValue(obj.Descr, 254) & ", " & _
                WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & _
                WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & _
                WC_Data.GetBooleanSQLValue(obj.BillingDefault) & ", " & _
                WC_Data.GetBooleanSQLValue(obj.MailingDefault) & ")"

            Dim DataAccessLayer As New WC_Data("")
            ' Only the connection decides the branch. When it is given, the transaction passed
            ' with it is used as is, so a caller joining a transaction must supply both.
            If TransactionConnection IsNot Nothing Then
                obj.AddressTypeID = DataAccessLayer.ExecuteInsertCommand(insertCmd, TransactionConnection, TransactionObject)
            Else
                obj.AddressTypeID = DataAccessLayer.ExecuteInsertCommand(insertCmd, Nothing, Nothing)
            End If
            DataAccessLayer.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Only DateChanged is refreshed. DateCreated is written back from the object as it stands, so
    ''' an object loaded through MapDataReaderToObject keeps its stored creation time.
    ''' </summary>
    Public Sub Update(ByVal obj As WelviNo.WC_AddressType, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        obj.DateChanged = System.DateTime.Now.ToString

        Try
            Dim UpdateCmd As String = "Update AddressType Set AddressType = " & WC_Data.GetStringSQLValue(obj.AddressType, 50) & ", " & _
                "Descr = " & WC_Data.GetStringSQLValue(obj.Descr, 254) & ", " & _
                "DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & _
                "DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & _
                "BillingDefault = " & WC_Data.GetBooleanSQLValue(obj.BillingDefault) & ", " & _
                "MailingDefault = " & WC_Data.GetBooleanSQLValue(obj.MailingDefault) & " " & _
                "Where AddressTypeID = " & obj.AddressTypeID.ToString

            Dim DataAccessLayer As New WC_Data("")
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

    ''' <summary>
    ''' Only AddressTypeID is used to find the row; every other property of obj is ignored.
    ''' </summary>
    Public Sub Delete(ByVal obj As WelviNo.WC_AddressType, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim DeleteCmd As String = "Delete From AddressType Where AddressTypeID = " & obj.AddressTypeID.ToString
            Dim DataAccessLayer As New WC_Data("")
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

    Public Sub Save(ByVal objCollection As List(Of WelviNo.WC_AddressType))
        Dim DataAccessLayer As New WC_Data("")
        ' The connection must be open before BeginTransaction. Every Insert, Update and Delete
        ' below receives this same connection and transaction, so their changes commit or roll
        ' back together.
        DataAccessLayer.Connection.Open()

        Dim TransactionObject As SqlTransaction
        TransactionObject = DataAccessLayer.Connection.BeginTransaction(Data.IsolationLevel.ReadUncommitted)

        Try
            For Each row In objCollection
                ' An ID of 0 means the row was never stored, so it is forced to Added whatever its
                ' state. For example, a new row with ID 0 that is marked Removed is inserted, not
                ' deleted. Rows in any state other than the three cases, such as Unchanged, are
                ' passed over.
                If row.AddressTypeID = 0 Then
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

            ' States go back to Unchanged only after Commit succeeds. If any statement fails, the
            ' objects keep their states and the same list can be saved again.
            For Each row In objCollection
                row.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception
            ' The loop stops at the first failing row, and the transaction and exception are
            ' handed to WC_SQLTransaction.RollBackTransaction.
            WC_SQLTransaction.RollBackTransaction(TransactionObject, ex)
        Finally
            ' Disposal runs on both the success path and the failure path.
            DataAccessLayer.Dispose()
        End Try
    End Sub
#End Region

#Region "Data Retrieval"
    Public Function GetAddressTypeList(ByVal AddressTypeIDs As List(Of Integer)) As List(Of WelviNo.WC_AddressType)
        Dim objList As New List(Of WelviNo.WC_AddressType)
        Dim DataAccessLayer As New WC_Data("")
        Try
            ' An empty ID list skips the query, since "in ()" is not valid SQL, and the method
            ' returns an empty list. For IDs 3 and 7, the Where clause lists both values inside
            ' the parentheses.
            If AddressTypeIDs.Count > 0 Then
                Dim sqlCmd As String = "Select * From AddressType Where AddressTypeID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(AddressTypeIDs, False) & ")"
                DataAccessLayer.OpenDataReader(sqlCmd, CommandType.Text, Nothing)
                While DataAccessLayer.DataReader.Read
                    Dim d As New WelviNo.WC_AddressType
                    MapDataReaderToObject(DataAccessLayer.DataReader, d)

                    ' Marking the loaded values as the originals gives later edits a baseline to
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
    ''' objID starts at 0 and is replaced by the scalar result cast to Integer. Unlike the other
    ''' methods here, this data layer is built with ConnectionString rather than an empty string.
    ''' </summary>
    Public Function GetAddressTypeIDFromAddressType(AddressType As String) As Integer
        Dim objID As Integer = 0
        Dim DataAccessLayer As New WC_Data(ConnectionString)
        Try
            Dim sqlCmd As String = "Select AddressTypeID From AddressType Where AddressType = " & WC_Data.GetStringSQLValue(AddressType)
            objID = CType(DataAccessLayer.ExecuteScalarCommand(sqlCmd, WC_Data.ExpectedType.NumberType, Nothing, Nothing), Integer)
        Catch ex As Exception
            Throw ex
        Finally
            DataAccessLayer.Dispose()
        End Try

        Return objID
    End Function

    Public Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WelviNo.WC_AddressType)
        ' Each property is set only when the reader has that column. A query that selects fewer
        ' columns leaves the remaining properties at their current values.
        If WC_Data.DataReaderHasColumn("AddressTypeID", DataReader) = True Then
            obj.AddressTypeID = WC_Data.GetDataReaderItemValue("AddressTypeID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("AddressType", DataReader) = True Then
            obj.AddressType = WC_Data.GetDataReaderItemValue("AddressType", DataReader)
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
        If WC_Data.DataReaderHasColumn("BillingDefault", DataReader) = True Then
            obj.BillingDefault = WC_Data.GetDataReaderItemValue("BillingDefault", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MailingDefault", DataReader) = True Then
            obj.MailingDefault = WC_Data.GetDataReaderItemValue("MailingDefault", DataReader)
        End If
    End Sub

    ''' <summary>
    ''' Shared counterpart of GetAddressTypeIDFromAddressType that runs the same query through
    ''' WC_Data(""), so it can be called without a manager instance.
    ''' </summary>
    Public Shared Function GetAddressTypeID(ByVal AddressType As String) As Integer
        Dim objID As Integer = 0
        Dim DataAccessLayer As New WC_Data("")

        Try
            Dim sqlCmd As String = "Select AddressTypeID From AddressType Where AddressType = " & WC_Data.GetStringSQLValue(AddressType)
            objID = CType(DataAccessLayer.ExecuteScalarCommand(sqlCmd, WC_Data.ExpectedType.NumberType, Nothing, Nothing), Integer)
        Catch ex As Exception
            Throw ex
        Finally
            DataAccessLayer.Dispose()
        End Try

        Return objID
    End Function
#End Region

End Class
