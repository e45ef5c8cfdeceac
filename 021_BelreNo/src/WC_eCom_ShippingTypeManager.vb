' Provides database reads and writes for shipping type rows in eCom_ShippingType, whose ItemNum
' column links a shipping type to a number stored as an integer. Insert, Update and Delete build
' SQL from one WC_eCom_ShippingType and run alone or inside a caller's connection and transaction.
' Save applies a list of pending changes through them in a single transaction and resets states
' after commit. GeteCom_ShippingTypeList loads rows by ID through MapDataReaderToObject.
' GeteCom_ShippingTypeRevenueItem reads one ItemNum by way of eCom_ItemShippingTypes.
Imports System.Data.SqlClient
Imports WelviNo

Public Class WC_eCom_ShippingTypeManager
    Inherits WC_DataManagerBase

#Region " Constructor "
    Public Sub New()

    End Sub

#End Region

#Region " Item SQL "

    ''' <summary>
    ''' ItemNum is appended as number text, not through a string helper, so it appears unquoted in
    ''' the VALUES list. The value returned by ExecuteInsertCommand becomes ShippingTypeID.
    ''' </summary>
    Public Sub Insert(obj As WC_eCom_ShippingType, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)
        Try
            Dim SQL As String = "Insert Into eCom_ShippingType" &
                    "(ShippingType, Descr, ItemNum)" &
                    "VALUES(" & _
                   WC_Data.GetStringSQLValue(obj.ShippingType, 100) & ", " & _
                   WC_Data.GetStringSQLValue(obj.Descr, 254) & ", " & _
                   obj.ItemNum.ToString & ")"

            Dim eComDataLayer As WC_Data = MyBase.InitializeDataAccessLayer()
            ' A supplied connection puts the insert in the caller's transaction; otherwise the
            ' data layer runs it by itself.
            If Not TransactionConnection Is Nothing Then
                obj.ShippingTypeID = eComDataLayer.ExecuteInsertCommand(SQL, TransactionConnection, TransactionObject)
            Else
                obj.ShippingTypeID = eComDataLayer.ExecuteInsertCommand(SQL, Nothing, Nothing)
            End If

            eComDataLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Writes all three columns, with ItemNum unquoted, to the row matching ShippingTypeID.
    ''' </summary>
    Public Sub Update(obj As WC_eCom_ShippingType, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)
        Try
            Dim SQL As String = "Update eCom_ShippingType Set " &
                   "ShippingType = " & WC_Data.GetStringSQLValue(obj.ShippingType, 100) & ", " & _
                   "Descr = " & WC_Data.GetStringSQLValue(obj.Descr, 254) & ", " & _
                   "ItemNum = " & obj.ItemNum.ToString & " " & _
                   "Where ShippingTypeID = " & obj.ShippingTypeID.ToString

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
    ''' Removes only the shipping type row, using the caller's transaction when one is given.
    ''' </summary>
    Public Sub Delete(obj As WC_eCom_ShippingType, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)
        Try
            Dim SQL As String = "Delete From eCom_ShippingType Where ShippingTypeID = " & obj.ShippingTypeID.ToString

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
    ''' Applies each item's pending change inside one transaction opened here; items in the
    ''' Unchanged state produce no SQL.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_eCom_ShippingType))
        Dim dal As WC_Data = MyBase.InitializeDataAccessLayer()

        dal.Connection.Open()
        Dim transaction As SqlTransaction = dal.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            For Each item As WC_eCom_ShippingType In objCollection

                ' An ID of 0 means the row does not exist yet, so the item is inserted even if it
                ' was flagged Modified or Removed.
                If item.ShippingTypeID = 0 Then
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

            ' Flags are reset to Unchanged only after commit, so a failed save leaves them ready
            ' for another attempt.
            transaction.Commit()

            'Revert object flag state if we made it this far
            For Each item As WC_eCom_ShippingType In objCollection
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
    ''' An empty ID list returns an empty list without a query. The data layer is disposed in
    ''' Finally even on error.
    ''' </summary>
    Public Function GeteCom_ShippingTypeList(ShippingTypeIDs As List(Of Integer)) As List(Of WC_eCom_ShippingType)
        Dim objList As New List(Of WC_eCom_ShippingType)
        Dim eComDataLayer As WC_Data = MyBase.InitializeDataAccessLayer()

        Try

            If ShippingTypeIDs.Count > 0 Then

                Dim SQL As String = "Select * From eCom_ShippingType Where ShippingTypeID in (" & _
                WC_ListHelper.ConvertListToCommaSeperatedString(ShippingTypeIDs, False) & _
               ")"

                eComDataLayer.OpenDataReader(SQL, CommandType.Text, Nothing)

                While eComDataLayer.DataReader.Read
                    Dim item As New WC_eCom_ShippingType
                    Me.MapDataReaderToObject(eComDataLayer.DataReader, item)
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
#Region " Relational SQL "
    ''' <summary>
    ''' The argument is matched against eCom_ItemShippingTypes.ItemShippingTypeID, not
    ''' eCom_ShippingType.ShippingTypeID. Callers therefore pass the ID of a link row, and get back
    ''' the ItemNum of the shipping type that row points to.
    ''' </summary>
    Public Function GeteCom_ShippingTypeRevenueItem(ShippingTypeID As Integer) As Integer
        Dim Revenuenum As Integer = 0
        Dim eComDataLayer As WC_Data = MyBase.InitializeDataAccessLayer()

        Try

            'Get Item
            Dim SQL As String = "Select eCom_ShippingType.ItemNum " & _
                                "From eCom_ShippingType " & _
                                "Inner Join eCom_ItemShippingTypes on eCom_ShippingType.ShippingTypeID = eCom_ItemShippingTypes.ShippingTypeID " & _
                                "Where eCom_ItemShippingTypes.ItemShippingTypeID = " & ShippingTypeID.ToString
            ' Returns the first column of the first row as a number, and Revenuenum starts at 0
            ' before the call.
            Revenuenum = eComDataLayer.ExecuteScalarCommand(SQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)


        Catch ex As Exception
            Throw ex
        Finally
            eComDataLayer.Dispose()
        End Try

        Return Revenuenum

    End Function
#End Region

    ''' <summary>
    ''' Copies ShippingTypeID, ShippingType, Descr and ItemNum only when each column is present in
    ''' the reader, leaving other properties as they were.
    ''' </summary>
    Public Sub MapDataReaderToObject(DataReader As SqlDataReader, obj As WC_eCom_ShippingType)

        If WC_Data.DataReaderHasColumn("ShippingTypeID", DataReader) = True Then
            obj.ShippingTypeID = WC_Data.GetDataReaderItemValue("ShippingTypeID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ShippingType", DataReader) = True Then
            obj.ShippingType = WC_Data.GetDataReaderItemValue("ShippingType", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then
            obj.Descr = WC_Data.GetDataReaderItemValue("Descr", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ItemNum", DataReader) = True Then
            obj.ItemNum = WC_Data.GetDataReaderItemValue("ItemNum", DataReader)
        End If

    End Sub

#End Region

End Class
