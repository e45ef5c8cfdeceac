' Reads and writes rows of the VertAptAssoc_HousingCategoryType table (Id, Name, Description) by
' building SQL text and passing it to a WC_Data object created per call by
' InitializeDataAccessLayer. Insert, Update and Delete each run one statement, and they join a
' transaction when the inherited TransactionConnection is set. Save opens a connection, starts a
' transaction, stores both in those inherited members, and sends each object to Insert, Update or
' Delete by its collection state. The two list readers build objects through MapDataReaderToObject
' and then mark the loaded values as the originals.
#Region " Imports "

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Data.SqlDbType
Imports WelviNo

#End Region

Public Class WC_VertAptAssoc_HousingCategoryTypeManager
    Inherits WC_DataManagerBase

#Region " Insert "

    ''' <summary>
    ''' Writes only Name and Description, with 150 and 254 passed as their lengths; the Id comes
    ''' back from ExecuteInsertCommand and is stored on obj, so the caller's object holds the new
    ''' key once this returns.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_VertAptAssoc_HousingCategoryType)
        Try
            Dim mSQL As String
            mSQL = "Insert Into VertAptAssoc_HousingCategoryType(Name, Description)" & _
            "VALUES(" & _
            WC_Data.GetStringSQLValue(obj.Name, 150) & ", " & _
            WC_Data.GetStringSQLValue(obj.Description, 254) & _
            ")"
            Dim mDataAccess As WC_Data = InitializeDataAccessLayer()
            ' A set TransactionConnection means Save is running, so the statement runs inside its
            ' open transaction and is committed or rolled back with the rest of the batch;
            ' otherwise the data layer runs it alone.
            If Not TransactionConnection Is Nothing Then
                obj.Id = mDataAccess.ExecuteInsertCommand(mSQL, TransactionConnection, TransactionObject)
            Else
                obj.Id = mDataAccess.ExecuteInsertCommand(mSQL)
            End If
            mDataAccess.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region " Update "

    ''' <summary>
    ''' Overwrites Name and Description of the row matched by obj.Id, which goes into the SQL as
    ''' plain digits, so Id 12 ends the statement with " Where Id = 12".
    ''' </summary>
    Public Sub Update(ByVal obj As WC_VertAptAssoc_HousingCategoryType)
        Try
            Dim mSQL As String
            mSQL = "Update VertAptAssoc_HousingCategoryType Set " & _
            "Name = " & WC_Data.GetStringSQLValue(obj.Name, 150) & ", " & _
            "Description = " & WC_Data.GetStringSQLValue(obj.Description, 254) & _
            " Where Id = " & obj.Id.ToString()
            Dim mDataAccess As WC_Data = InitializeDataAccessLayer()
            If Not TransactionConnection Is Nothing Then
                mDataAccess.ExecuteUpdateCommand(mSQL, TransactionConnection, TransactionObject)
            Else
                mDataAccess.ExecuteUpdateCommand(mSQL)
            End If
            mDataAccess.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region " Delete "

    Public Sub Delete(ByVal obj As WC_VertAptAssoc_HousingCategoryType)
        Try
            Dim mSQL As String
            ' Only the Id is used; the object's Name and Description play no part in the delete.
            mSQL = "Delete From VertAptAssoc_HousingCategoryType Where Id = " & obj.Id.ToString()
            Dim mDataAccess As WC_Data = InitializeDataAccessLayer()
            If Not TransactionConnection Is Nothing Then
                mDataAccess.ExecuteDeleteCommand(mSQL, TransactionConnection, TransactionObject)
            Else
                mDataAccess.ExecuteDeleteCommand(mSQL)
            End If
            mDataAccess.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region " Save "

    Public Sub Save(ByVal objCollection As List(Of WC_VertAptAssoc_HousingCategoryType))
        Dim mDataAccess As WC_Data = InitializeDataAccessLayer()
        mDataAccess.Connection.Open()
        ' BeginTransaction needs an open connection, so Open must come first; the transaction uses
        ' ReadUncommitted isolation.
        Dim mTransactionObject As SqlTransaction = mDataAccess.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            TransactionConnection = mDataAccess.Connection
            TransactionObject = mTransactionObject
            For Each f As WC_VertAptAssoc_HousingCategoryType In objCollection
                ' An Id of 0 overrides whatever state the object carries, so every keyless object
                ' is inserted. Example: items with Id 0 (Unchanged), Id 5 (Modified) and Id 9
                ' (Removed) yield an insert, an update of row 5 and a delete of row 9, in list
                ' order; any other state matches no Case and runs no SQL.
                If f.Id = 0 Then
                    f.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If
                Select Case f.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(f)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(f)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(f)
                End Select
            Next
            ' States are reset only after Commit succeeds; on a failure control goes to the Catch
            ' and every object keeps its state, though objects inserted earlier in the loop still
            ' hold the Id set by Insert.
            mTransactionObject.Commit()
            For Each o As WC_VertAptAssoc_HousingCategoryType In objCollection
                o.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            WC_SQLTransaction.RollBackTransaction(mTransactionObject, ex)
        Finally
            mDataAccess.Dispose()
        End Try
    End Sub

#End Region

#Region " Read Methods "

    Public Function GetVertAptAssoc_HousingCategoryTypeList() As List(Of WC_VertAptAssoc_HousingCategoryType)
        Dim objCollection As New List(Of WC_VertAptAssoc_HousingCategoryType)
        Dim mDataAccess As WC_Data = InitializeDataAccessLayer()
        Try
            Dim mSQL As String = "Select * From VertAptAssoc_HousingCategoryType"
            mDataAccess.OpenDataReader(mSQL, Data.CommandType.Text)
            Do While mDataAccess.DataReader.Read()
                Dim mVertAptAssoc_HousingCategoryType As New WC_VertAptAssoc_HousingCategoryType()
                MapDataReaderToObject(mDataAccess.DataReader, mVertAptAssoc_HousingCategoryType)
                ' Runs after mapping and before the object joins the list, so the recorded
                ' originals are the loaded row rather than the blank values of a new object.
                mVertAptAssoc_HousingCategoryType.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objCollection.Add(mVertAptAssoc_HousingCategoryType)
            Loop
            mDataAccess.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            mDataAccess.Dispose()
        End Try
        Return objCollection
    End Function

    Public Function GetVertAptAssoc_HousingCategoryTypeList(ByVal Ids As List(Of Int32)) As List(Of WC_VertAptAssoc_HousingCategoryType)
        Dim objCollection As New List(Of WC_VertAptAssoc_HousingCategoryType)
        Dim mDataAccess As WC_Data = InitializeDataAccessLayer()
        Try
            ' An empty Ids list skips the query and returns an empty list; Ids with no matching
            ' row simply add no object.
            If Ids.Count > 0 Then
                Dim mSQL As String = "Select * From VertAptAssoc_HousingCategoryType Where Id in (" & _
                WC_ListHelper.ConvertListToCommaSeperatedString(Ids) & ")"
                mDataAccess.OpenDataReader(mSQL, Data.CommandType.Text)
                Do While mDataAccess.DataReader.Read()
                    Dim mVertAptAssoc_HousingCategoryType As New WC_VertAptAssoc_HousingCategoryType()
                    MapDataReaderToObject(mDataAccess.DataReader, mVertAptAssoc_HousingCategoryType)
                    mVertAptAssoc_HousingCategoryType.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(mVertAptAssoc_HousingCategoryType)
                Loop
                mDataAccess.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            mDataAccess.Dispose()
        End Try
        Return objCollection
    End Function

#End Region

#Region " Mapping Methods "

    ''' <summary>
    ''' Each column is copied only if the reader has it, so a result lacking Description leaves that
    ''' property as it was on obj.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_VertAptAssoc_HousingCategoryType)
        If WC_Data.DataReaderHasColumn("Id", DataReader) = True Then
            obj.Id = CInt(WC_Data.GetDataReaderItemValue("Id", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Name", DataReader) = True Then
            obj.Name = CStr(WC_Data.GetDataReaderItemValue("Name", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Description", DataReader) = True Then
            obj.Description = CStr(WC_Data.GetDataReaderItemValue("Description", DataReader))
        End If
    End Sub

#End Region

End Class
