' Provides database reads and writes for option type rows in eCom_OptionType, covering the
' OptionType and Descr columns keyed by OptionTypeID. Insert, Update and Delete build SQL from one
' WC_eCom_OptionType and run either standalone or within a connection and transaction supplied by
' the caller. Save drives them over a list in a single transaction, based on each object's
' collection state, and marks everything Unchanged after commit. GeteCom_OptionTypeList reads rows
' by ID through MapDataReaderToObject.
Imports System.Data.SqlClient
Imports WelviNo

Public Class WC_eCom_OptionTypeManager
    Inherits WC_DataManagerBase

#Region " Constructor "
    Public Sub New()

    End Sub

#End Region

#Region " Item SQL "

    ''' <summary>
    ''' No audit columns are written for option types. The value returned by ExecuteInsertCommand
    ''' becomes OptionTypeID, so the object carries its new ID afterwards.
    ''' </summary>
    Public Sub Insert(obj As WC_eCom_OptionType, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)
        Try
            Dim SQL As String = "Insert Into eCom_OptionType" &
                    "(OptionType, Descr)" &
                    "VALUES(" & _
                   WC_Data.GetStringSQLValue(obj.OptionType, 150) & ", " & _
                   WC_Data.GetStringSQLValue(obj.Descr, 254) & ")"

            Dim eComDataLayer As WC_Data = MyBase.InitializeDataAccessLayer()
            ' Passing a connection makes the insert part of the caller's transaction, as Save
            ' does; otherwise the data layer runs it on its own.
            If Not TransactionConnection Is Nothing Then
                obj.OptionTypeID = eComDataLayer.ExecuteInsertCommand(SQL, TransactionConnection, TransactionObject)
            Else
                obj.OptionTypeID = eComDataLayer.ExecuteInsertCommand(SQL, Nothing, Nothing)
            End If

            eComDataLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites both columns for the single row whose OptionTypeID matches the object.
    ''' </summary>
    Public Sub Update(obj As WC_eCom_OptionType, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)
        Try
            Dim SQL As String = "Update eCom_OptionType Set " &
                   "OptionType = " & WC_Data.GetStringSQLValue(obj.OptionType, 150) & ", " & _
                   "Descr = " & WC_Data.GetStringSQLValue(obj.Descr, 254) & " " & _
                   "Where OptionTypeID = " & obj.OptionTypeID.ToString

            Dim eComDataLayer As WC_Data = MyBase.InitializeDataAccessLayer()
            If Not TransactionConnection Is Nothing Then
                eComDataLayer.ExecuteUpdateCommand(SQL, TransactionConnection, TransactionObject)
            Else
                eComDataLayer.ExecuteUpdateCommand(SQL, Nothing, Nothing)
            End If

            eComDataLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Deletes only the option type row itself, with no dependent tables and no transaction of its
    ''' own unless the caller supplies one.
    ''' </summary>
    Public Sub Delete(obj As WC_eCom_OptionType, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)
        Try
            Dim SQL As String = "Delete From eCom_OptionType Where OptionTypeID = " & obj.OptionTypeID.ToString

            Dim eComDataLayer As WC_Data = MyBase.InitializeDataAccessLayer()

            If Not TransactionConnection Is Nothing Then
                eComDataLayer.ExecuteDeleteCommand(SQL, TransactionConnection, TransactionObject)
            Else
                eComDataLayer.ExecuteDeleteCommand(SQL, Nothing, Nothing)
            End If

            eComDataLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Runs all inserts, updates and deletes for the list in one transaction on a connection opened
    ''' here; Unchanged items are skipped.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_eCom_OptionType))
        Dim dal As WC_Data = MyBase.InitializeDataAccessLayer()

        dal.Connection.Open()
        Dim transaction As SqlTransaction = dal.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            For Each item As WC_eCom_OptionType In objCollection

                ' A zero ID forces an insert whatever state was set. For example, a new object
                ' flagged Removed is still inserted.
                If item.OptionTypeID = 0 Then
                    item.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If

                Select Case item.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Me.Insert(item, dal.Connection, transaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Me.Update(item, dal.Connection, transaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Me.Delete(item, dal.Connection, transaction)
                End Select
            Next

            ' States are reset only after a successful commit, so a failed save leaves every flag
            ' as it was.
            transaction.Commit()

            'Revert object flag state if we made it this far
            For Each item As WC_eCom_OptionType In objCollection
                item.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            WC_SQLTransaction.RollBackTransaction(transaction, ex)
        Finally
            dal.Dispose()
        End Try
    End Sub
#End Region

#Region " Item Get SQL "


    ''' <summary>
    ''' An empty ID list returns an empty list without a query. Each row is mapped into a new object
    ''' and its original values recorded.
    ''' </summary>
    Public Function GeteCom_OptionTypeList(OptionTypeIDs As List(Of Integer)) As List(Of WC_eCom_OptionType)
        Dim objList As New List(Of WC_eCom_OptionType)
        Dim eComDataLayer As WC_Data = MyBase.InitializeDataAccessLayer()

        Try

            If OptionTypeIDs.Count > 0 Then

                Dim SQL As String = "Select * From eCom_OptionType Where OptionTypeID in (" & _
                WC_ListHelper.ConvertListToCommaSeperatedString(OptionTypeIDs, False) & _
               ")"

                eComDataLayer.OpenDataReader(SQL, CommandType.Text, Nothing)

                While eComDataLayer.DataReader.Read
                    Dim item As New WC_eCom_OptionType
                    Me.MapDataReaderToObject(eComDataLayer.DataReader, item)
                    ' Must follow mapping so the recorded originals are the loaded values.
                    item.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objList.Add(item)
                End While

                eComDataLayer.CloseDataReader()
            End If

        Catch ex As Exception
            Throw ex
        Finally
            eComDataLayer.Dispose()
        End Try

        Return objList

    End Function

    ''' <summary>
    ''' Each property is set only when its column is present in the reader, so partial SELECTs leave
    ''' the rest untouched.
    ''' </summary>
    Public Sub MapDataReaderToObject(DataReader As SqlDataReader, obj As WC_eCom_OptionType)

        If WC_Data.DataReaderHasColumn("OptionTypeID", DataReader) = True Then
            obj.OptionTypeID = WC_Data.GetDataReaderItemValue("OptionTypeID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("OptionType", DataReader) = True Then
            obj.OptionType = WC_Data.GetDataReaderItemValue("OptionType", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then
            obj.Descr = WC_Data.GetDataReaderItemValue("Descr", DataReader)
        End If

    End Sub

#End Region

End Class
