' Stores and reads rows of the BudgetType table as WC_BudgetType objects. The single-row methods
' stamp the audit fields, build SQL text and run it through a fresh data access object. They join
' the transaction that Save places in the inherited TransactionConnection and TransactionObject
' fields. Save dispatches each object by its collection state inside one transaction and commits.
' Readers map columns by name and record the loaded values as originals.
' CreateDefaultBudgetTypesIfNoneExist seeds two types when the table holds none.
Option Explicit On
Option Infer On

Imports WelviNo
Imports System.Web

Public Class WC_BudgetTypeManager : Inherits WC_DataManagerBase

#Region " Public Methods "

#Region " Standard CRUD Methods "

    ''' <summary>
    ''' Perform an insert for the passed Budget Type object against the database.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_BudgetType)
        ' No duplicate check comes first, so two types with the same name can both be inserted.
        obj.DateCreated = Date.Now.ToString
        obj.DateChanged = Date.Now.ToString
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

        Try
            Dim SQL As String
            SQL = "Insert Into BudgetType(BudgetType, Descr, DateCreated, DateChanged, ChangedBy)" & _
                "VALUES(" & _
                WC_Data.GetStringSQLValue(obj.BudgetType, 50) & ", " & _
                WC_Data.GetStringSQLValue(obj.Descr, 254) & ", " & _
                WC_Data.GetDateSQLValue(obj.DateCreated) & ", " & _
                WC_Data.GetDateSQLValue(obj.DateChanged) & ", " & _
                WC_Data.GetStringSQLValue(obj.ChangedBy, 50) & _
                ")"

            ' The value returned by ExecuteInsertCommand becomes BudgetTypeID. The command runs in
            ' Save's transaction when TransactionConnection is set, and with Nothing for
            ' connection and transaction otherwise.
            Dim DataAccess = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                obj.BudgetTypeID = DataAccess.ExecuteInsertCommand(SQL, TransactionConnection, TransactionObject)
            Else
                obj.BudgetTypeID = DataAccess.ExecuteInsertCommand(SQL, Nothing, Nothing)
            End If
            DataAccess.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Update the database with the Budget Type object.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_BudgetType)
        ' DateCreated is written back from the object unchanged, so it must hold the creation date
        ' loaded from the database.
        obj.DateChanged = Date.Now.ToString
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

        Try
            Dim SQL As String
            SQL = "Update BudgetType Set " & _
                "BudgetType = " & WC_Data.GetStringSQLValue(obj.BudgetType, 50) & ", " & _
                "Descr = " & WC_Data.GetStringSQLValue(obj.Descr, 254) & ", " & _
                "DateCreated = " & WC_Data.GetDateSQLValue(obj.DateCreated) & ", " & _
                "DateChanged = " & WC_Data.GetDateSQLValue(obj.DateChanged) & ", " & _
                "ChangedBy = " & WC_Data.GetStringSQLValue(obj.ChangedBy, 50) & _
                " Where BudgetTypeID = " & obj.BudgetTypeID.ToString

            Dim DataAccess = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                DataAccess.ExecuteUpdateCommand(SQL, TransactionConnection, TransactionObject)
            Else
                DataAccess.ExecuteUpdateCommand(SQL, Nothing, Nothing)
            End If
            DataAccess.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Deletes by BudgetTypeID only; whether rows in Budget still refer to this type is not checked
    ''' here.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_BudgetType)
        Try
            Dim SQL As String = "Delete From BudgetType Where BudgetTypeID = " & obj.BudgetTypeID.ToString
            Dim DataAccess = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                DataAccess.ExecuteDeleteCommand(SQL, TransactionConnection, TransactionObject)
            Else
                DataAccess.ExecuteDeleteCommand(SQL, Nothing, Nothing)
            End If

            DataAccess.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Works like the budget Save: one opened connection and ReadUncommitted transaction are shared
    ''' through the inherited fields, each object is dispatched by state, and states reset to
    ''' Unchanged after the commit.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_BudgetType))
        Dim DataAccess As WC_Data = InitializeDataAccessLayer()
        DataAccess.Connection.Open()
        Dim localTransaction As SqlClient.SqlTransaction
        localTransaction = DataAccess.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            TransactionConnection = DataAccess.Connection
            TransactionObject = localTransaction
            For Each obj As WC_BudgetType In objCollection
                ' BudgetTypeID 0 forces an insert even for an object marked Modified or Removed,
                ' while Unchanged objects that have an ID are skipped.
                If obj.BudgetTypeID = 0 Then
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If

                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj)
                End Select
            Next

            localTransaction.Commit()

            For Each obj As WC_BudgetType In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' Any failure in the loop or the commit is passed with its exception to
            ' WC_SQLTransaction.RollBackTransaction, and the Finally block disposes the data
            ' access object.
            WC_SQLTransaction.RollBackTransaction(localTransaction, ex)
        Finally
            DataAccess.Dispose()
        End Try
    End Sub

#End Region

#Region " Get, Boolean and List Get Methods "

    ''' <summary>
    ''' Returns only the types whose IDs appear in the list, using an IN list built by
    ''' WC_ListHelper. An empty list returns an empty result without a query, and a Nothing list
    ''' throws at Count.
    ''' </summary>
    Public Function GetBudgetTypeList(ByVal BudgetTypeIDs As List(Of Integer)) As List(Of WC_BudgetType)
        GetBudgetTypeList = New List(Of WC_BudgetType)
        Dim da = InitializeDataAccessLayer()
        Try
            If BudgetTypeIDs.Count > 0 Then
                Dim SQL = "Select * From BudgetType Where BudgetTypeID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(BudgetTypeIDs, False) & ")"
                da.OpenDataReader(SQL, CommandType.Text, Nothing)
                Do While da.DataReader.Read
                    Dim obj As New WC_BudgetType
                    MapDataReaderToObject(da.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    GetBudgetTypeList.Add(obj)
                Loop
                da.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            da.Dispose()
        End Try
    End Function


    ''' <summary>
    ''' Reads every BudgetType row with all its columns, in whatever order the database returns
    ''' them.
    ''' </summary>
    Public Function GetBudgetTypes() As List(Of WC_BudgetType)
        GetBudgetTypes = New List(Of WC_BudgetType)
        Dim da = InitializeDataAccessLayer()
        Try
            Dim SQL = "Select * From BudgetType"
            da.OpenDataReader(SQL, CommandType.Text, Nothing)
            Do While da.DataReader.Read
                Dim obj As New WC_BudgetType
                MapDataReaderToObject(da.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                GetBudgetTypes.Add(obj)
            Loop
            da.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            da.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Seeds Cash and Sales only when GetBudgetTypes finds no rows at all, so one existing type of
    ''' any name prevents both. Each Insert assigns its object's BudgetTypeID and audit stamps.
    ''' Outside Save, the two inserts are separate commands and do not share a transaction.
    ''' </summary>
    Public Sub CreateDefaultBudgetTypesIfNoneExist()
        Dim BudgetTypes = GetBudgetTypes()
        If BudgetTypes.Count = 0 Then
            Dim Cash As New WC_BudgetType
            Cash.BudgetType = "Cash"
            Cash.Descr = "Cash Receipts"
            Dim Sales As New WC_BudgetType
            Sales.BudgetType = "Sales"
            Sales.Descr = "Invoiced Sales"
            Insert(Cash)
            Insert(Sales)

        End If
    End Sub

#End Region


    ''' <summary>
    ''' Sets only the properties whose columns the reader contains; a missing column leaves its
    ''' property unchanged.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_BudgetType)
        If WC_Data.DataReaderHasColumn("BudgetTypeID", DataReader) = True Then
            obj.BudgetTypeID = CInt(WC_Data.GetDataReaderItemValue("BudgetTypeID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("BudgetType", DataReader) = True Then
            obj.BudgetType = CStr(WC_Data.GetDataReaderItemValue("BudgetType", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then
            obj.Descr = CStr(WC_Data.GetDataReaderItemValue("Descr", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then
            obj.DateCreated = CDate(WC_Data.GetDataReaderItemValue("DateCreated", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then
            obj.DateChanged = CDate(WC_Data.GetDataReaderItemValue("DateChanged", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ChangedBy", DataReader) = True Then
            obj.ChangedBy = CStr(WC_Data.GetDataReaderItemValue("ChangedBy", DataReader))
        End If
    End Sub

#End Region

End Class
