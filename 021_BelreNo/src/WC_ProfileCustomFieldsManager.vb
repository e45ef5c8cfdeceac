Imports WelviNo
Imports System.Data.SqlClient

#Const PROFILECUSTOMFIELDS_DATA_MANAGER_ENABLED = "false"

#If PROFILECUSTOMFIELDS_DATA_MANAGER_ENABLED = "false" Then
''' <summary>
''' Reads and writes ProfileCustomFields rows, which hold one custom field value for one profile.
''' Write methods join the transaction in TransactionConnection and TransactionObject when one is
''' set.
''' </summary>
Public Class WC_ProfileCustomFieldsManager
    Inherits WC_DataManagerBase

#Region " Insert, Update, Delete and Save "
    ''' <summary>
    ''' Inerts a new WC_ProfileCustomFields object into the database.
    ''' </summary>
    ''' <param name="obj">The WC_ProfileCustomFields object to insert.</param>
    Public Sub Insert(ByVal obj As WC_ProfileCustomFields)
        Try
            ' CustomFieldID and ProfileID are written as plain numbers. Nothing here blocks a
            ' second row for the same field and profile, so a caller that wants one value per
            ' field must update the existing row rather than insert. Keep the FieldValue length
            ' argument the same as in Update.
            Dim SQL As String = "Insert Into ProfileCustomFields(" & _
                "CustomFieldID, " & _
                "ProfileID, " & _
                "FieldValue" & _
                ")VALUES(" & _
                obj.CustomFieldID.ToString & ", " & _
                obj.ProfileID.ToString & ", " & _
                WC_Data.GetStringSQLValue(obj.FieldValue, 1073741823) & _
                ")"

            Dim objData As WC_Data = InitializeDataAccessLayer()
            If Not Me.TransactionConnection Is Nothing Then
                ' The new row ID is written back to obj, so later Update or Delete calls on the
                ' same object address this row.
                obj.ID = objData.ExecuteInsertCommand(SQL, Me.TransactionConnection, Me.TransactionObject)
            Else
                obj.ID = objData.ExecuteInsertCommand(SQL)
            End If
            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Updates a currently existing WC_ProfileCustomFields object in the database.
    ''' </summary>
    ''' <param name="obj">The WC_ProfileCustomFields object to update.</param>
    Public Sub Update(ByVal obj As WC_ProfileCustomFields)
        Try
            ' CustomFieldID and ProfileID are rewritten along with the value, so an update can
            ' move a value to another field or profile.
            Dim SQL As String = "Update ProfileCustomFields Set " & _
                "CustomFieldID = " & obj.CustomFieldID.ToString & ", " & _
                "ProfileID = " & obj.ProfileID.ToString & ", " & _
                "FieldValue = " & WC_Data.GetStringSQLValue(obj.FieldValue, 1073741823) & _
                " Where ID = " & obj.ID.ToString

            Dim objData As WC_Data = InitializeDataAccessLayer()
            If Not Me.TransactionConnection Is Nothing Then
                objData.ExecuteUpdateCommand(SQL, Me.TransactionConnection, Me.TransactionObject)
            Else
                objData.ExecuteUpdateCommand(SQL)
            End If
            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Deletes a currently existing WC_ProfileCustomFields from the database.
    ''' </summary>
    ''' <param name="obj">The WC_ProfileCustomFields object to delete.</param>
    Public Sub Delete(ByVal obj As WC_ProfileCustomFields)

        Try
            Dim SQL As String = "Delete From ProfileCustomFields Where ID = " & obj.ID.ToString

            Dim objData As WC_Data = InitializeDataAccessLayer()
            If Not Me.TransactionConnection Is Nothing Then
                objData.ExecuteDeleteCommand(SQL, Me.TransactionConnection, Me.TransactionObject)
            Else
                objData.ExecuteDeleteCommand(SQL)
            End If
            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Saves a collection of WC_ProfileCustomFields objects to the database.
    ''' </summary>
    ''' <param name="objCollection">The collection of WC_ProfileCustomFields objecst to save</param>
    Public Sub Save(ByVal objCollection As List(Of WC_ProfileCustomFields))
        ' The shared connection and transaction make the whole list commit or roll back as one
        ' unit.
        Dim objData As WC_Data = InitializeDataAccessLayer()
        objData.Connection.Open()

        Dim objTransaction As SqlTransaction = objData.Connection.BeginTransaction(Data.IsolationLevel.ReadUncommitted)

        Try
            ' Make the data manager use the specified connection and current transaction.
            ' This makes the data manager participate in the specified transaction.
            Me.TransactionConnection = objData.Connection
            Me.TransactionObject = objTransaction

            For Each obj In objCollection
                ' ID 0 means the object has never been inserted. Such an object is always
                ' inserted, whatever its marked state.
                If obj.ID = 0 Then
                    ' This is just a safety catch in case the ObjectCollectionState was incorrectly set.
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If

                ' UnModified objects produce no statement. Statements run in list order.
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj)
                End Select
            Next

            ' States are reset only after Commit succeeds. If the save fails, every object keeps
            ' the state it had when the loop reached it.
            objTransaction.Commit()

            ' Reset the ObjectCollectionState so that all objects are left in an UnModified state.
            For Each obj In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception
            ' A failure in any statement or in Commit rolls back the whole batch.
            WC_SQLTransaction.RollBackTransaction(objTransaction, ex)

        Finally
            objData.Dispose()
        End Try
    End Sub

#End Region

#Region " GetProfileCustomFields "
    ''' <summary>
    ''' Retrieves a collection of WC_ProfileCustomFields objects from the database.
    ''' </summary>
    ''' <param name="IDs">The collection of ID values to use to fetch the WC_ProfileCustomFields objects.</param>
    ''' <returns>A collection of WC_ProfileCustomFields objects.</returns>
    Public Function GetProfileCustomFieldsList(ByVal IDs As List(Of Integer)) As List(Of WC_ProfileCustomFields)
        Dim objCollection As New List(Of WC_ProfileCustomFields)
        Dim objData As WC_Data = Me.InitializeDataAccessLayer

        Try
            ' IDs must not be Nothing, because Count is read without a check. An empty list skips
            ' the query and returns an empty list. There is no ORDER BY, so row order is not
            ' defined.
            If IDs.Count > 0 Then
                Dim SQL As String = "Select * From ProfileCustomFields Where ID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(IDs) & ")"

                ' Retrieve the data
                objData.OpenDataReader(SQL, CommandType.Text)

                While objData.DataReader.Read
                    Dim obj As New WC_ProfileCustomFields
                    MapDataReaderToObject(objData.DataReader, obj)
                    ' The loaded values become the baseline for change tracking, so each object
                    ' starts out unmodified.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(obj)
                End While
                objData.CloseDataReader()
            End If

        Catch oExcep As Exception
            Throw oExcep

        Finally
            objData.Dispose()
        End Try

        Return objCollection
    End Function


    ''' <summary>
    ''' Retrieves a collection of WC_ProfileCustomFields objects from the database.
    ''' </summary>
    ''' <param name="ProfileIDs">The collection of profile ID values to use to fetch the WC_ProfileCustomFields objects.</param>
    ''' <returns>A collection of WC_ProfileCustomFields objects.</returns>
    Public Function GetProfileCustomFieldsListByProfileIDs(ByVal ProfileIDs As List(Of Integer)) As List(Of WC_ProfileCustomFields)
        Dim objCollection As New List(Of WC_ProfileCustomFields)
        Dim objData As WC_Data = Me.InitializeDataAccessLayer

        Try
            ' ProfileIDs must not be Nothing. Each profile can return several rows, one for each
            ' stored custom field value.
            If ProfileIDs.Count > 0 Then
                Dim SQL As String = "Select * From ProfileCustomFields Where ProfileID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ProfileIDs) & ")"

                ' Retrieve the data
                objData.OpenDataReader(SQL, CommandType.Text)

                While objData.DataReader.Read
                    Dim obj As New WC_ProfileCustomFields
                    MapDataReaderToObject(objData.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(obj)
                End While
                objData.CloseDataReader()
            End If

        Catch oExcep As Exception
            Throw oExcep

        Finally
            objData.Dispose()
        End Try

        Return objCollection
    End Function

#End Region

#Region " MapDataReaderToObject "
    ''' <summary>
    ''' Fills a WC_ProfileCustomFields object using a Sql DataReader
    ''' </summary>
    ''' <param name="DataReader">The SqlDataReader containing the record to insert into the WC_ProfileCustomFields object.</param>
    ''' <param name="obj">A pre-existing instance of a WC_ProfileCustomFields object.</param>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WC_ProfileCustomFields)
        ' Only columns present in the reader are copied. Missing ones leave the properties at
        ' their defaults.
        If WC_Data.DataReaderHasColumn("ID", DataReader) = True Then
            obj.ID = CInt(WC_Data.GetDataReaderItemValue("ID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("CustomFieldID", DataReader) = True Then
            obj.CustomFieldID = CInt(WC_Data.GetDataReaderItemValue("CustomFieldID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then
            obj.ProfileID = CInt(WC_Data.GetDataReaderItemValue("ProfileID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("FieldValue", DataReader) = True Then
            obj.FieldValue = CStr(WC_Data.GetDataReaderItemValue("FieldValue", DataReader))
        End If
    End Sub
#End Region

End Class
#End If
