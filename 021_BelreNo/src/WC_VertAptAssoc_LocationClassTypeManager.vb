' Handles the VertAptAssoc_LocationClassType table, whose rows carry an Id, a Name and a
' Description, by composing SQL text and executing it through a WC_Data object made fresh by
' InitializeDataAccessLayer in each method. Insert, Update and Delete run their statement on the
' inherited TransactionConnection and TransactionObject when those are set, and on their own
' otherwise. Save sets those members from a connection and transaction it opens, routes every item
' by its collection state, then commits and marks all items Unchanged. The readers fill new
' objects with MapDataReaderToObject and record the loaded values as originals.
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

Public Class WC_VertAptAssoc_LocationClassTypeManager
    Inherits WC_DataManagerBase

#Region " Insert "

    ''' <summary>
    ''' Inserts Name and Description only, using lengths 150 and 254; the key the data layer returns
    ''' becomes obj.Id, which Save relies on since later code sees the object as stored.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_VertAptAssoc_LocationClassType)
        Try
            Dim mSQL As String
            mSQL = "Insert Into VertAptAssoc_LocationClassType(Name, Description)" & _
            "VALUES(" & _
            WC_Data.GetStringSQLValue(obj.Name, 150) & ", " & _
            WC_Data.GetStringSQLValue(obj.Description, 254) & _
            ")"
            Dim mDataAccess As WC_Data = InitializeDataAccessLayer()
            ' Save leaves a connection and transaction here, so during a batch the insert becomes
            ' part of it; with no connection set the insert stands alone.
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

    Public Sub Update(ByVal obj As WC_VertAptAssoc_LocationClassType)
        Try
            Dim mSQL As String
            ' Name and Description on the row keyed by obj.Id are replaced; for Id 7 the statement
            ' ends with " Where Id = 7".
            mSQL = "Update VertAptAssoc_LocationClassType Set " & _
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

    Public Sub Delete(ByVal obj As WC_VertAptAssoc_LocationClassType)
        Try
            Dim mSQL As String
            ' The delete is keyed on Id only.
            mSQL = "Delete From VertAptAssoc_LocationClassType Where Id = " & obj.Id.ToString()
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

    ''' <summary>
    ''' Applies a list of changes in one transaction, processing items in list order.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_VertAptAssoc_LocationClassType))
        Dim mDataAccess As WC_Data = InitializeDataAccessLayer()
        mDataAccess.Connection.Open()
        ' Open comes before BeginTransaction since a transaction needs an open connection;
        ' ReadUncommitted is the chosen isolation.
        Dim mTransactionObject As SqlTransaction = mDataAccess.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            TransactionConnection = mDataAccess.Connection
            TransactionObject = mTransactionObject
            For Each f As WC_VertAptAssoc_LocationClassType In objCollection
                ' Id 0 wins over any prior state, so keyless objects are always inserted. Example:
                ' Id 0 (Removed), Id 3 (Modified) and Id 8 (Unchanged) give an insert, an update
                ' of row 3, and nothing for row 8, since Unchanged matches no Case.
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
            ' Resetting to Unchanged happens only after Commit; if a statement fails the Catch
            ' runs instead, states stay as they were, and earlier inserted objects keep their new
            ' Ids.
            mTransactionObject.Commit()
            For Each o As WC_VertAptAssoc_LocationClassType In objCollection
                o.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' WC_SQLTransaction receives the transaction and the exception for rollback, and the
            ' Finally disposes the data access object either way.
            WC_SQLTransaction.RollBackTransaction(mTransactionObject, ex)
        Finally
            mDataAccess.Dispose()
        End Try
    End Sub

#End Region

#Region " Read Methods "

    Public Function GetVertAptAssoc_LocationClassTypeList() As List(Of WC_VertAptAssoc_LocationClassType)
        Dim objCollection As New List(Of WC_VertAptAssoc_LocationClassType)
        Dim mDataAccess As WC_Data = InitializeDataAccessLayer()
        Try
            Dim mSQL As String = "Select * From VertAptAssoc_LocationClassType"
            mDataAccess.OpenDataReader(mSQL, Data.CommandType.Text)
            Do While mDataAccess.DataReader.Read()
                Dim mVertAptAssoc_LocationClassType As New WC_VertAptAssoc_LocationClassType()
                MapDataReaderToObject(mDataAccess.DataReader, mVertAptAssoc_LocationClassType)
                ' Placed after mapping so the values captured as originals are the row just read.
                mVertAptAssoc_LocationClassType.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objCollection.Add(mVertAptAssoc_LocationClassType)
            Loop
            mDataAccess.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            mDataAccess.Dispose()
        End Try
        Return objCollection
    End Function

    Public Function GetVertAptAssoc_LocationClassTypeList(ByVal Ids As List(Of Int32)) As List(Of WC_VertAptAssoc_LocationClassType)
        Dim objCollection As New List(Of WC_VertAptAssoc_LocationClassType)
        Dim mDataAccess As WC_Data = InitializeDataAccessLayer()
        Try
            ' An empty Ids list returns an empty list without running a query; unknown Ids just
            ' add nothing.
            If Ids.Count > 0 Then
                Dim mSQL As String = "Select * From VertAptAssoc_LocationClassType Where Id in (" & _
                WC_ListHelper.ConvertListToCommaSeperatedString(Ids) & ")"
                mDataAccess.OpenDataReader(mSQL, Data.CommandType.Text)
                Do While mDataAccess.DataReader.Read()
                    Dim mVertAptAssoc_LocationClassType As New WC_VertAptAssoc_LocationClassType()
                    MapDataReaderToObject(mDataAccess.DataReader, mVertAptAssoc_LocationClassType)
                    mVertAptAssoc_LocationClassType.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(mVertAptAssoc_LocationClassType)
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
    ''' Each property is set only if its column exists in the reader, so a narrower result leaves
    ''' missing properties as they were.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_VertAptAssoc_LocationClassType)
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
