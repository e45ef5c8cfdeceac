' Manages rows of the VertAptAssoc_HousingType table, each an Id with a Name and a Description,
' through SQL strings run by a WC_Data instance that InitializeDataAccessLayer creates for every
' call. The single-row writers check the inherited TransactionConnection and TransactionObject to
' decide whether to run inside a shared transaction. Save fills those two members with its own
' connection and transaction, then dispatches each list item by its collection state and commits
' once. Reads map each row with MapDataReaderToObject and store the loaded values as the object's
' originals.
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

Public Class WC_VertAptAssoc_HousingTypeManager
    Inherits WC_DataManagerBase

#Region " Insert "

    ''' <summary>
    ''' The Id column is left to the database; ExecuteInsertCommand's return value is assigned to
    ''' obj.Id, so the object knows its key afterwards. Name and Description pass through
    ''' GetStringSQLValue with lengths 150 and 254.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_VertAptAssoc_HousingType)
        Try
            Dim mSQL As String
            mSQL = "Insert Into VertAptAssoc_HousingType(Name, Description)" & _
            "VALUES(" & _
            WC_Data.GetStringSQLValue(obj.Name, 150) & ", " & _
            WC_Data.GetStringSQLValue(obj.Description, 254) & _
            ")"
            Dim mDataAccess As WC_Data = InitializeDataAccessLayer()
            ' When Save has stored a connection, the insert uses it and its transaction so that a
            ' later failure in the batch undoes this row as well.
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

    Public Sub Update(ByVal obj As WC_VertAptAssoc_HousingType)
        Try
            Dim mSQL As String
            ' Name and Description are replaced on the single row whose Id equals obj.Id; the Id
            ' is not changed by this statement.
            mSQL = "Update VertAptAssoc_HousingType Set " & _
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

    Public Sub Delete(ByVal obj As WC_VertAptAssoc_HousingType)
        Try
            Dim mSQL As String
            ' The object's Id alone picks the row; no other property is read.
            mSQL = "Delete From VertAptAssoc_HousingType Where Id = " & obj.Id.ToString()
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

    Public Sub Save(ByVal objCollection As List(Of WC_VertAptAssoc_HousingType))
        Dim mDataAccess As WC_Data = InitializeDataAccessLayer()
        mDataAccess.Connection.Open()
        ' The connection is opened before BeginTransaction because a transaction cannot start on a
        ' closed connection; isolation is ReadUncommitted.
        Dim mTransactionObject As SqlTransaction = mDataAccess.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            ' Insert, Update and Delete take only the object, so the connection and transaction
            ' reach them through these inherited members.
            TransactionConnection = mDataAccess.Connection
            TransactionObject = mTransactionObject
            For Each f As WC_VertAptAssoc_HousingType In objCollection
                ' A zero Id forces the Added state, so a new object is inserted whatever state it
                ' had. For a list holding Id 0 (Modified) and Id 4 (Removed), the first is
                ' inserted, not updated, and row 4 is then deleted.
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
            ' Only a successful Commit leads to the reset to Unchanged; if a statement throws, the
            ' loop is abandoned, no state is reset, and rows already inserted keep their assigned
            ' Ids on the objects.
            mTransactionObject.Commit()
            For Each o As WC_VertAptAssoc_HousingType In objCollection
                o.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' Rollback is handed to WC_SQLTransaction with the exception; the Finally disposes the
            ' data access object in both outcomes.
            WC_SQLTransaction.RollBackTransaction(mTransactionObject, ex)
        Finally
            mDataAccess.Dispose()
        End Try
    End Sub

#End Region

#Region " Read Methods "

    Public Function GetVertAptAssoc_HousingTypeList() As List(Of WC_VertAptAssoc_HousingType)
        Dim objCollection As New List(Of WC_VertAptAssoc_HousingType)
        Dim mDataAccess As WC_Data = InitializeDataAccessLayer()
        Try
            Dim mSQL As String = "Select * From VertAptAssoc_HousingType"
            mDataAccess.OpenDataReader(mSQL, Data.CommandType.Text)
            Do While mDataAccess.DataReader.Read()
                Dim mVertAptAssoc_HousingType As New WC_VertAptAssoc_HousingType()
                MapDataReaderToObject(mDataAccess.DataReader, mVertAptAssoc_HousingType)
                ' Called once the row is mapped and before the object is returned, so the original
                ' values match what was read.
                mVertAptAssoc_HousingType.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objCollection.Add(mVertAptAssoc_HousingType)
            Loop
            mDataAccess.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            mDataAccess.Dispose()
        End Try
        Return objCollection
    End Function

    Public Function GetVertAptAssoc_HousingTypeList(ByVal Ids As List(Of Int32)) As List(Of WC_VertAptAssoc_HousingType)
        Dim objCollection As New List(Of WC_VertAptAssoc_HousingType)
        Dim mDataAccess As WC_Data = InitializeDataAccessLayer()
        Try
            ' With no Ids the method returns an empty list without touching the database.
            If Ids.Count > 0 Then
                Dim mSQL As String = "Select * From VertAptAssoc_HousingType Where Id in (" & _
                WC_ListHelper.ConvertListToCommaSeperatedString(Ids) & ")"
                mDataAccess.OpenDataReader(mSQL, Data.CommandType.Text)
                Do While mDataAccess.DataReader.Read()
                    Dim mVertAptAssoc_HousingType As New WC_VertAptAssoc_HousingType()
                    MapDataReaderToObject(mDataAccess.DataReader, mVertAptAssoc_HousingType)
                    mVertAptAssoc_HousingType.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(mVertAptAssoc_HousingType)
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
    ''' A column is assigned only when the reader contains it, so a query returning fewer columns
    ''' leaves the other properties unchanged.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_VertAptAssoc_HousingType)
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
