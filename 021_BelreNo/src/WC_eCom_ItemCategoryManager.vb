' Maintains eCom_ItemCategory, the table linking item IDs to category IDs, and resolves an item's
' links into category objects. Insert, Update and Delete take no transaction arguments. Instead
' they read the manager's TransactionConnection and TransactionObject members, which Save points
' at its own connection and transaction before running the batch. The same members govern
' DeleteCurrenteItemCategoryValuesAndInsertNewValues, which clears an item's links and inserts a
' replacement set. Read methods fill objects through MapDataReaderToObject.
Imports WelviNo

Public Class WC_eCom_ItemCategoryManager
    Inherits WC_DataManagerBase

#Region "CRUD"

    ''' <summary>
    ''' Stores the value returned by ExecuteInsertCommand in ItemCategoryID. Save checks this value
    ''' to tell new links (0) from stored ones.
    ''' </summary>
    Public Sub Insert(obj As WC_eCom_ItemCategory)
        Try

            Dim sql As String
            sql = "Insert Into eCom_ItemCategory(ItemID, CategoryID)VALUES(" & obj.ItemID.ToString & ", " & obj.CategoryID.ToString & ")"

            With InitializeDataAccessLayer()

                ' TransactionConnection is a member, not a parameter, so whether this statement
                ' joins a transaction depends on what was last assigned to it on this manager
                ' instance. Within Save it is Save's own connection.
                If TransactionConnection IsNot Nothing Then
                    obj.ItemCategoryID = .ExecuteInsertCommand(sql, TransactionConnection, TransactionObject)
                Else
                    obj.ItemCategoryID = .ExecuteInsertCommand(sql, Nothing, Nothing)
                End If

                .Dispose()

            End With

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Rewrites ItemID and CategoryID of the row matched by ItemCategoryID. An ID that matches no
    ''' row changes nothing.
    ''' </summary>
    Public Sub Update(obj As WC_eCom_ItemCategory)
        Try

            Dim sql As String
            sql = "Update eCom_ItemCategory Set ItemID = " & obj.ItemID.ToString & ", CategoryID = " & obj.CategoryID.ToString & " Where ItemCategoryID = " & obj.ItemCategoryID.ToString

            With InitializeDataAccessLayer()

                If TransactionConnection IsNot Nothing Then
                    .ExecuteUpdateCommand(sql, TransactionConnection, TransactionObject)
                Else
                    .ExecuteUpdateCommand(sql, Nothing, Nothing)
                End If


                .Dispose()

            End With

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Deletes by ItemCategoryID alone; the item and category values on obj are not used.
    ''' </summary>
    Public Sub Delete(obj As WC_eCom_ItemCategory)
        Try

            Dim sql As String
            sql = "Delete From eCom_ItemCategory Where ItemCategoryID = " & obj.ItemCategoryID.ToString

            With InitializeDataAccessLayer()

                If TransactionConnection IsNot Nothing Then
                    .ExecuteDeleteCommand(sql, TransactionConnection, TransactionObject)
                Else
                    .ExecuteDeleteCommand(sql, Nothing, Nothing)
                End If

                .Dispose()

            End With

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Processes the list in order inside one transaction. Objects with ItemCategoryID 0 are
    ''' inserted, Modified ones are updated, Removed ones are deleted and Unchanged ones are
    ''' skipped.
    ''' </summary>
    Public Sub Save(objCollection As List(Of WC_eCom_ItemCategory))

        Dim dalc As WC_Data

        dalc = InitializeDataAccessLayer()
        dalc.Connection.Open()
        Dim Transaction As SqlClient.SqlTransaction = dalc.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            ' These assignments must come before the loop, because Insert, Update and Delete pick
            ' up the transaction only through these members.
            TransactionConnection = dalc.Connection
            TransactionObject = Transaction
            For Each obj As WC_eCom_ItemCategory In objCollection
                ' A zero ItemCategoryID overrides the stored state, so an unsaved link flagged
                ' Removed is inserted rather than skipped.
                If obj.ItemCategoryID = 0 Then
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
            ' States are cleared only after a successful commit. On failure the rollback helper
            ' receives the exception and the states are left as they were.
            Transaction.Commit()
            'Set all the objects' object collection state to unchanged after the save is done
            For Each CurrentObject As WC_DataStructureBase In objCollection
                CurrentObject.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            WC_SQLTransaction.RollBackTransaction(Transaction, ex)
        Finally
            dalc.Dispose()
        End Try
    End Sub
#End Region

#Region "Other Methods"
    ''' <summary>
    ''' Replaces an item's category links: every row with this ItemID is deleted first, then each
    ''' entry in Values is inserted. Each inserted row takes its ItemID from the entry itself, not
    ''' from the ItemID argument. For example, ItemID 8 with entries for categories 2 and 5 leaves
    ''' exactly two rows for item 8, but only if both entries carry ItemID 8. An empty Values list
    ''' just removes all the links.
    ''' </summary>
    Public Sub DeleteCurrenteItemCategoryValuesAndInsertNewValues(ItemID As Integer, Values As List(Of WC_eCom_ItemCategory))
        Try

            Dim sql As String
            sql = "Delete From eCom_ItemCategory Where ItemID = " & ItemID.ToString

            With InitializeDataAccessLayer()

                If TransactionConnection IsNot Nothing Then
                    .ExecuteDeleteCommand(sql, TransactionConnection, TransactionObject)
                Else
                    .ExecuteDeleteCommand(sql, Nothing, Nothing)
                End If


                .Dispose()

            End With

            ' The inserts go through Insert, so they share the delete's transaction only when
            ' TransactionConnection is set. Each entry's ItemCategoryID is filled in as it is
            ' inserted.
            For Each EcomItemCategory As WC_eCom_ItemCategory In Values
                Insert(EcomItemCategory)
            Next

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Returns every link row in the table, with no filter, as link objects rather than category
    ''' objects.
    ''' </summary>
    Public Function GetAllECom_Categories() As List(Of WC_eCom_ItemCategory)
        Dim dataList As New List(Of WC_eCom_ItemCategory)

        With InitializeDataAccessLayer()

            Try

                .OpenDataReader("Select * From eCom_ItemCategory", CommandType.Text, Nothing)
                Do While .DataReader.Read()
                    Dim obj As New WC_eCom_ItemCategory
                    MapDataReaderToObject(.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

                    dataList.Add(obj)
                Loop
                .CloseDataReader()
            Catch ex As Exception
                Throw ex
            Finally
                .Dispose()
            End Try
        End With

        Return dataList

    End Function

    ''' <summary>
    ''' Walks the link rows for ItemID and fetches each category through
    ''' WC_eCom_CategoriesManager.GeteCom_Category. The result holds one category per link, in
    ''' reader order, at the cost of one extra lookup per row. No check is made on ItemID, and an ID
    ''' with no links gives an empty list.
    ''' </summary>
    Public Function GeteCom_Categories(ItemID As Integer) As List(Of WC_eCom_Categories)
        Dim dataList As New List(Of WC_eCom_Categories)

        With InitializeDataAccessLayer()

            Try
                .OpenDataReader("Select * From eCom_ItemCategory Where ItemID = " & ItemID, CommandType.Text, Nothing)
                Do While .DataReader.Read()
                    Dim obj As New WC_eCom_ItemCategory
                    MapDataReaderToObject(.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    ' Only the CategoryID of each mapped link is used; the link object itself is
                    ' not kept.
                    dataList.Add(WC_eCom_CategoriesManager.GeteCom_Category(obj.CategoryID))
                Loop
                .CloseDataReader()
            Catch ex As Exception
                Throw ex
            Finally
                .Dispose()
            End Try
        End With

        Return dataList
    End Function

#End Region

#Region "Get Methods"

    ''' <summary>
    ''' An empty ID list returns an empty result without running a query. Otherwise the matching
    ''' link rows come back in database order.
    ''' </summary>
    Public Function GeteCom_ItemCategoryList(ByVal ItemCategoryIDs As List(Of Integer)) As List(Of WC_eCom_ItemCategory)
        Dim dataList As New List(Of WC_eCom_ItemCategory)

        With InitializeDataAccessLayer()

            Try
                If ItemCategoryIDs.Count > 0 Then
                    .OpenDataReader("Select * From eCom_ItemCategory Where ItemCategoryID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ItemCategoryIDs, False) & ")", CommandType.Text, Nothing)
                    Do While .DataReader.Read()
                        Dim obj As New WC_eCom_ItemCategory
                        MapDataReaderToObject(.DataReader, obj)
                        obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

                        dataList.Add(obj)
                    Loop
                    .CloseDataReader()
                End If
            Catch ex As Exception
                Throw ex
            Finally
                .Dispose()
            End Try
        End With

        Return dataList

    End Function

    ''' <summary>
    ''' Properties whose column is missing from the reader are left untouched, so partial selects
    ''' still map.
    ''' </summary>
    Public Sub MapDataReaderToObject(DataReader As SqlClient.SqlDataReader, obj As WC_eCom_ItemCategory)

        If WC_Data.DataReaderHasColumn("ItemCategoryID", DataReader) = True Then
            obj.ItemCategoryID = WC_Data.GetDataReaderItemValue("ItemCategoryID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("ItemID", DataReader) = True Then
            obj.ItemID = WC_Data.GetDataReaderItemValue("ItemID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("CategoryID", DataReader) = True Then
            obj.CategoryID = WC_Data.GetDataReaderItemValue("CategoryID", DataReader)
        End If

    End Sub

#End Region

End Class
