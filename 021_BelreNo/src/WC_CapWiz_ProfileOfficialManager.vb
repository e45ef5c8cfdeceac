' Moves WC_CapWiz_ProfileOfficial objects to and from the CapWiz_ProfileOfficials table, where
' each row pairs an officialId string with an integer ProfileID. Insert, Update and Delete each
' build one SQL statement as text and run it through a fresh WC_Data from
' InitializeDataAccessLayer. They run either on their own or on a caller's connection and
' transaction. Save drives all three under one transaction, choosing by each item's
' ObjectCollectionState. The Get methods read rows through MapDataReaderToObject and mark each
' loaded object's values as its originals before returning the list.
Imports WelviNo
Imports System.Data.SqlClient


Public Class WC_CapWiz_ProfileOfficialManager
    Inherits WC_DataManagerBase

#Region "Non-Query Methods"

    ''' <summary>
    ''' Copies the value returned by ExecuteInsertCommand into obj.ID, and Save depends on that,
    ''' because an item whose ID is still 0 is treated as new. officialId goes through
    ''' WC_Data.GetStringSQLValue, while ProfileID is written as its plain integer text, so 42
    ''' appears as 42 in the VALUES list.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_CapWiz_ProfileOfficial, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try

            Dim sqlString As String = "Insert Into CapWiz_ProfileOfficials (officialId, ProfileID) VALUES(" _
            & WC_Data.GetStringSQLValue(obj.officialId) & ", " _
            & obj.ProfileID.ToString() & ")"


            Dim objData As WC_Data = InitializeDataAccessLayer()

            ' A non-Nothing connection means the caller owns the connection and transaction, as
            ' Save does, so the statement joins that unit of work; otherwise the data layer runs
            ' it alone.
            If TransactionConnection IsNot Nothing Then
                obj.ID = objData.ExecuteInsertCommand(sqlString, TransactionConnection, TransactionObject)
            Else
                obj.ID = objData.ExecuteInsertCommand(sqlString)
            End If

            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites both columns of the row selected by obj.ID, so obj.ID must already hold the value
    ''' set by Insert or loaded by a Get method.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_CapWiz_ProfileOfficial, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try

            Dim sqlString As String = "Update CapWiz_ProfileOfficials Set officialId = " & WC_Data.GetStringSQLValue(obj.officialId) & ", ProfileID = " & WC_Data.GetStringSQLValue(obj.ProfileID) & " Where ID = " & obj.ID.ToString()

            Dim objData As WC_Data = InitializeDataAccessLayer()

            If TransactionConnection IsNot Nothing Then
                objData.ExecuteUpdateCommand(sqlString, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteUpdateCommand(sqlString)
            End If

            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Only obj.ID is read; no other property of obj affects which row is removed.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_CapWiz_ProfileOfficial, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try

            Dim sqlString As String = "Delete From CapWiz_ProfileOfficials Where ID = " & obj.ID.ToString()

            Dim objData As WC_Data = InitializeDataAccessLayer()

            If TransactionConnection IsNot Nothing Then
                objData.ExecuteDeleteCommand(sqlString, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteDeleteCommand(sqlString)
            End If

            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' There is no WHERE clause, so every row in the table is removed, optionally inside the
    ''' caller's transaction.
    ''' </summary>
    Public Sub DeleteAll(Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim SqlString As String = "Delete From CapWiz_ProfileOfficials"
            Dim objData As WC_Data = InitializeDataAccessLayer()

            If TransactionConnection IsNot Nothing Then
                objData.ExecuteDeleteCommand(SqlString, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteDeleteCommand(SqlString)
            End If

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The data layer is created before Try so that the Finally block can dispose it whether or not
    ''' the TRUNCATE statement fails.
    ''' </summary>
    Public Sub TruncateTable(Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Dim objData As WC_Data = InitializeDataAccessLayer()
        Try
            Dim SqlString As String = "Truncate Table CapWiz_ProfileOfficials"

            If TransactionConnection IsNot Nothing Then
                objData.ExecuteDeleteCommand(SqlString, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteDeleteCommand(SqlString)
            End If

        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Save's own WC_Data opens and owns the connection, and Insert, Update and Delete all receive
    ''' that connection and transaction, so every statement commits or rolls back together. Items in
    ''' any other state, such as Unchanged, are skipped.
    ''' </summary>
    Public Sub Save(objCollection As List(Of WC_CapWiz_ProfileOfficial))
        Dim objData As WC_Data = InitializeDataAccessLayer()
        objData.Connection.Open()

        Dim objTransaction As SqlTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            For Each itm In objCollection
                ' An ID of 0 means the item was never stored, so it is forced to Added whatever
                ' state it carried. For example, a new item flagged Modified is inserted rather
                ' than updated.
                If itm.ID = 0 Then
                    itm.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If
                Select Case itm.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(itm, objData.Connection, objTransaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(itm, objData.Connection, objTransaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(itm, objData.Connection, objTransaction)
                End Select
            Next

            ' States are reset only after Commit succeeds, so if any statement fails the items
            ' keep their Added, Modified or Removed flags.
            objTransaction.Commit()

            For Each itm In objCollection
                itm.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception
            ' A failure in the loop or in the commit is passed, together with the exception, to
            ' WC_SQLTransaction.RollBackTransaction.
            WC_SQLTransaction.RollBackTransaction(objTransaction, ex)
        Finally
            objData.Dispose()
        End Try
    End Sub

#End Region

#Region "Select Methods and Helpers"

    ''' <summary>
    ''' An empty ID list skips the query entirely and returns an empty list, which also avoids
    ''' building an empty IN () clause.
    ''' </summary>
    Public Function GetCapWiz_ProfileOfficialsList(ByVal IDs As List(Of Int32)) As List(Of WC_CapWiz_ProfileOfficial)
        Dim objData As WC_Data = InitializeDataAccessLayer()
        Dim ReturnList As New List(Of WC_CapWiz_ProfileOfficial)

        Try
            If IDs.Count > 0 Then
                Dim SqlString As String = "Select * From CapWiz_ProfileOfficials Where ID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(IDs, False) & ")"

                objData.OpenDataReader(SqlString, Data.CommandType.Text, Nothing)

                Do While objData.DataReader.Read
                    Dim obj As New WC_CapWiz_ProfileOfficial()
                    MapDataReaderToObject(objData.DataReader, obj)
                    ' Stores the values just read as the object's originals, so a freshly loaded
                    ' object starts with no difference between current and original values.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    ReturnList.Add(obj)
                Loop

                objData.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return ReturnList
    End Function
    ''' <summary>
    ''' Both lists must be non-empty or no query runs. The two IN filters are joined with AND, so
    ''' officials {A, B} and profiles {1, 2} return whichever of the pairs A-1, A-2, B-1 and B-2
    ''' exist as rows.
    ''' </summary>
    Public Function GetCapWiz_ProfileOfficialsList(ByVal officialIDs As List(Of String), ByVal profileIDs As List(Of Int32)) As List(Of WC_CapWiz_ProfileOfficial)
        Dim objData As WC_Data = InitializeDataAccessLayer()
        Dim ReturnList As New List(Of WC_CapWiz_ProfileOfficial)

        Try
            If officialIDs.Count > 0 And profileIDs.Count > 0 Then
                ' True is passed for the string officialId list and False for the integer profile
                ' list.
                Dim SqlString As String = "Select * From CapWiz_ProfileOfficials Where officialId in (" & WC_ListHelper.ConvertListToCommaSeperatedString(officialIDs, True) & ") and profileId in (" & WC_ListHelper.ConvertListToCommaSeperatedString(profileIDs, False) & ")"

                objData.OpenDataReader(SqlString, Data.CommandType.Text, Nothing)

                Do While objData.DataReader.Read
                    Dim obj As New WC_CapWiz_ProfileOfficial()
                    MapDataReaderToObject(objData.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    ReturnList.Add(obj)
                Loop

                objData.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return ReturnList
    End Function

    ''' <summary>
    ''' Returns every official link for the given profiles; an empty list returns an empty result
    ''' without a query.
    ''' </summary>
    Public Function GetCapwiz_ProfileOfficialsListByProfileID(ProfileIDs As List(Of Int32)) As List(Of WC_CapWiz_ProfileOfficial)
        Dim objData As WC_Data = InitializeDataAccessLayer()
        Dim ReturnList As New List(Of WC_CapWiz_ProfileOfficial)

        Try
            If ProfileIDs.Count > 0 Then
                Dim SqlString As String = "Select * From CapWiz_ProfileOfficials Where profileId in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs, False) & ")"
                objData.OpenDataReader(SqlString, Data.CommandType.Text, Nothing)

                Do While objData.DataReader.Read
                    Dim obj As New WC_CapWiz_ProfileOfficial()
                    MapDataReaderToObject(objData.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    ReturnList.Add(obj)
                Loop

                objData.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return ReturnList
    End Function
    ''' <summary>
    ''' Each property is set only when its column is in the reader, so a query that returns fewer
    ''' columns leaves the other properties at their existing values.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_CapWiz_ProfileOfficial)
        If WC_Data.DataReaderHasColumn("ID", DataReader) = True Then
            obj.ID = CType(WC_Data.GetDataReaderItemValue("ID", DataReader), Int32)
        End If
        If WC_Data.DataReaderHasColumn("officialId", DataReader) = True Then
            obj.officialId = CType(WC_Data.GetDataReaderItemValue("officialId", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then
            ' The value is converted to String and then to Int32: a stored 42 becomes "42" and
            ' then 42, and text that isn't numeric throws an InvalidCastException.
            obj.ProfileID = CType(CType(WC_Data.GetDataReaderItemValue("ProfileID", DataReader), String), Int32)
        End If
    End Sub

#End Region

End Class
