' Stores and loads the individual options of an item in the eCom_ItemOptions table, keyed by
' OptionID and tied to a type through ItemOptionTypeID. Insert, Update and Delete build literal
' SQL from a WC_eCom_ItemOptions object and run it alone or on a caller's connection and
' transaction. Save uses that to apply a list of changes in one transaction. The list readers map
' rows with MapDataReaderToObject, while the pick-list and AddToPrice lookups read only chosen
' columns. WC_eCom_ItemOptionTypesManager calls GeteCom_ItemOptionsListByOptionTypeID here when it
' loads types together with their options.
Imports WelviNo

Public Class WC_eCom_ItemOptionsManager
    Inherits WC_DataManagerBase

    Public Sub Insert(ByVal obj As WC_eCom_ItemOptions, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            ' Both ItemID and ItemOptionTypeID are stored on the option; Title and Descr pass
            ' through GetStringSQLValue with their own limits, 254 and 1073741823, and the three
            ' AddTo values and SortOrder are written with ToString.
            Dim strSQLCommand As String = "Insert Into eCom_ItemOptions(ItemID, ItemOptionTypeID, Title, Descr, AddToPrice, AddToShippingUnits, AddToShippingPrice, SortOrder)" & _
              "VALUES(" & obj.ItemID.ToString & ", " & _
              obj.ItemOptionTypeID.ToString & ", " & _
              WC_Data.GetStringSQLValue(obj.Title, 254) & ", " & _
              WC_Data.GetStringSQLValue(obj.Descr, 1073741823) & ", " & _
              obj.AddToPrice.ToString & ", " & _
              obj.AddToShippingUnits.ToString & ", " & _
              obj.AddToShippingPrice.ToString & ", " & _
              obj.SortOrder.ToString & ")"
            Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                ' The value returned by ExecuteInsertCommand becomes OptionID, the key later used
                ' by Update, Delete and Save's zero check.
                obj.OptionID = DataAccessLayer.ExecuteInsertCommand(strSQLCommand, TransactionConnection, TransactionObject)
            Else
                obj.OptionID = DataAccessLayer.ExecuteInsertCommand(strSQLCommand)
            End If
            DataAccessLayer.Dispose()
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub
    Public Sub Update(ByVal obj As WC_eCom_ItemOptions, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            ' All eight data columns are rewritten from the object and the row is matched by
            ' OptionID alone, so changing ItemID or ItemOptionTypeID here moves the option to
            ' another item or type.
            Dim strSQLCommand As String = "Update eCom_ItemOptions" & _
              " Set" & _
              " ItemID = " & obj.ItemID.ToString & ", " & _
              "ItemOptionTypeID = " & obj.ItemOptionTypeID.ToString & ", " & _
              "Title = " & WC_Data.GetStringSQLValue(obj.Title, 254) & ", " & _
              "Descr = " & WC_Data.GetStringSQLValue(obj.Descr, 1073741823) & ", " & _
              "AddToPrice = " & obj.AddToPrice.ToString & ", " & _
              "AddToShippingUnits = " & obj.AddToShippingUnits.ToString & ", " & _
              "AddToShippingPrice = " & obj.AddToShippingPrice.ToString & ", " & _
              "SortOrder = " & obj.SortOrder.ToString & _
              " Where OptionID = " & obj.OptionID.ToString

            Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                DataAccessLayer.ExecuteUpdateCommand(strSQLCommand, TransactionConnection, TransactionObject)
            Else
                DataAccessLayer.ExecuteUpdateCommand(strSQLCommand)
            End If
            DataAccessLayer.Dispose()
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub
    Public Sub Delete(ByVal obj As WC_eCom_ItemOptions, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            ' Only OptionID is needed, so the rest of the object may be unloaded.
            Dim strSQLCommand As String = "Delete From eCom_ItemOptions Where OptionID = " & obj.OptionID.ToString

            Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                DataAccessLayer.ExecuteDeleteCommand(strSQLCommand, TransactionConnection, TransactionObject)
            Else
                DataAccessLayer.ExecuteDeleteCommand(strSQLCommand)
            End If
            DataAccessLayer.Dispose()
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub
    Public Sub Save(ByVal objCollection As List(Of WC_eCom_ItemOptions))
        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
        ' The shared connection is opened before BeginTransaction, which needs an open connection;
        ' each Insert, Update or Delete in the loop runs on it.
        DataAccessLayer.Connection.Open()
        Dim SqlTrans As SqlClient.SqlTransaction = DataAccessLayer.Connection.BeginTransaction(System.Data.IsolationLevel.ReadUncommitted)

        Try
            For Each obj As WC_eCom_ItemOptions In objCollection
                ' An OptionID of 0 always means Added, overriding Removed or Unchanged; other
                ' Unchanged options match no Case and are skipped.
                If obj.OptionID = 0 Then obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                Select Case obj.ObjectCollectionState
                    Case WC_eCom_ItemOptions.WC_ObjectCollectionState.Added
                        Insert(obj, DataAccessLayer.Connection, SqlTrans)
                    Case WC_eCom_ItemOptions.WC_ObjectCollectionState.Modified
                        Update(obj, DataAccessLayer.Connection, SqlTrans)
                    Case WC_eCom_ItemOptions.WC_ObjectCollectionState.Removed
                        Delete(obj, DataAccessLayer.Connection, SqlTrans)
                End Select
            Next

            ' A single commit after the loop keeps the list's changes together; any exception
            ' before it goes to the Catch instead.
            SqlTrans.Commit()

            ' States are reset only once the commit succeeds, including Removed options, which
            ' remain in the caller's list.
            For Each obj As WC_eCom_ItemOptions In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

            Return
        Catch ex As Exception
            ' The transaction and exception are handed to RollBackTransaction, and Save returns
            ' without resetting any state.
            WC_SQLTransaction.RollBackTransaction(SqlTrans, ex)
            Return
        Finally
            DataAccessLayer.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Unlike the other readers this returns a WC_ObservableCollection, filled the same way; an
    ''' empty ID list skips the query, which would otherwise produce an empty in () clause, and
    ''' comes back empty.
    ''' </summary>
    Public Function GeteCom_ItemOptionsList(ByVal OptionIDs As List(Of Integer)) As WC_ObservableCollection(Of WC_eCom_ItemOptions)
        Dim objList As New WC_ObservableCollection(Of WC_eCom_ItemOptions)

        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
        Try
            If OptionIDs.Count > 0 Then
                Dim strSQLCommand As String = "Select * From eCom_ItemOptions Where OptionID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(OptionIDs) & ")"
                DataAccessLayer.OpenDataReader(strSQLCommand, CommandType.Text)
                While DataAccessLayer.DataReader.Read()
                    Dim obj As New WC_eCom_ItemOptions
                    MapDataReaderToObject(DataAccessLayer.DataReader, obj)
                    ' Run after mapping so the recorded original values are those just loaded.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objList.Add(obj)
                End While
                DataAccessLayer.CloseDataReader()
            End If
        Catch ex As Exception
            Throw (ex)
        Finally
            DataAccessLayer.Dispose()
        End Try
        Return objList
    End Function
    Public Function GeteCom_ItemOptionsListByOptionTypeID(ByVal ItemOptionTypeID As Integer) As List(Of WC_eCom_ItemOptions)
        ' A single type ID is wrapped in a one-item list; this is the call
        ' WC_eCom_ItemOptionTypesManager makes for each type it maps when loading options.
        Return GeteCom_ItemOptionsListByOptionTypeIDs(New List(Of Integer) From {ItemOptionTypeID})
    End Function
    Public Function GeteCom_ItemOptionsListByOptionTypeIDs(ByVal ItemOptionTypeIDs As List(Of Integer)) As List(Of WC_eCom_ItemOptions)
        Dim objList As New List(Of WC_eCom_ItemOptions)

        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
        Try
            If ItemOptionTypeIDs.Count > 0 Then
                ' Options sort by SortOrder, then Title; across several types they are interleaved
                ' by SortOrder rather than grouped by type.
                Dim strSQLCommand As String = "Select * From eCom_ItemOptions Where ItemOptionTypeID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ItemOptionTypeIDs) & ") Order By eCom_ItemOptions.SortOrder, eCom_ItemOptions.Title ASC"
                DataAccessLayer.OpenDataReader(strSQLCommand, CommandType.Text)
                While DataAccessLayer.DataReader.Read()
                    Dim obj As New WC_eCom_ItemOptions
                    MapDataReaderToObject(DataAccessLayer.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objList.Add(obj)
                End While
                DataAccessLayer.CloseDataReader()
            End If
        Catch ex As Exception
            Throw (ex)
        Finally
            DataAccessLayer.Dispose()
        End Try
        Return objList
    End Function

    Public Function GeteCom_ItemOptionsPickListByItemID(ByVal ItemID As Integer) As List(Of WC_NameValue)
        Dim objList As New List(Of WC_NameValue)
        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
        Try
            ' The SQL lives in an XML literal and is read back as plain text through Value. The
            ' filter is on the type's ItemID, reached through the join, not on the option's own
            ' ItemID column. With AddToPrice 0 the Title is used as is. Otherwise the price is
            ' converted to money and then to varchar(10), so a Title of Large with 2.5 comes out
            ' as Large (Add 2.50).
            Dim xmlSQLCommand As XElement = <xml>
                                                           Select 
eCom_ItemOptions.OptionID
, Title =   
CASE eCom_ItemOptions.AddToPrice    
WHEN 0 
THEN eCom_ItemOptions.Title  
ELSE eCom_ItemOptions.Title + ' (Add ' + CONVERT(varchar(10), CONVERT(money, eCom_ItemOptions.AddToPrice)) + ')'  
END 
From eCom_ItemOptions 
Inner Join eCom_ItemOptionTypes on eCom_ItemOptions.ItemOptionTypeID = eCom_ItemOptionTypes.ItemOptionTypeID
Where eCom_ItemOptionTypes.ItemID = [[ITEMID]]
Order By eCom_ItemOptions.SortOrder, eCom_ItemOptions.Title ASC
                                                       </xml>

            ' The [[ITEMID]] placeholder in the literal is replaced by the Integer ItemID written
            ' as its digits.
            Dim strSQLCommand As String = xmlSQLCommand.Value.ToString.Replace("[[ITEMID]]", ItemID)

            DataAccessLayer.OpenDataReader(strSQLCommand, CommandType.Text)
            While DataAccessLayer.DataReader.Read()
                Dim obj As New WC_NameValue
                ' Columns are read by position, 1 being the built Title and 0 being OptionID, so
                ' the select list order must not change; GetString also needs a non-NULL Title.
                obj.Name = DataAccessLayer.DataReader.GetString(1)
                obj.Value = DataAccessLayer.DataReader.GetInt32(0)
                objList.Add(obj)
            End While
            DataAccessLayer.CloseDataReader()
        Catch ex As Exception
            Throw (ex)
        Finally
            DataAccessLayer.Dispose()
        End Try
        Return objList
    End Function
    Public Function GeteCom_ItemOptionsAddToPriceByOptionID(ByVal OptionID As Integer) As Double
        Dim Retvalue As Double = 0
        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
        Try
            Dim strSQLCommand As String = "Select AddToPrice From eCom_ItemOptions Where OptionID = " & OptionID.ToString()
            ' The scalar result, requested as NumberType, is converted to Double on assignment;
            ' the earlier 0 is only Retvalue's starting value.
            Retvalue = DataAccessLayer.ExecuteScalarCommand(strSQLCommand, WC_Data.ExpectedType.NumberType)
        Catch ex As Exception
            Throw ex
        Finally
            DataAccessLayer.Dispose()
        End Try
        Return Retvalue
    End Function

    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_eCom_ItemOptions)
        ' Each column is copied only when present, leaving properties for absent columns
        ' unchanged; unlike the types manager, no related rows are loaded here.
        If WC_Data.DataReaderHasColumn("OptionID", DataReader) = True Then obj.OptionID = WC_Data.GetDataReaderItemValue("OptionID", DataReader)
        If WC_Data.DataReaderHasColumn("ItemID", DataReader) = True Then obj.ItemID = WC_Data.GetDataReaderItemValue("ItemID", DataReader)
        If WC_Data.DataReaderHasColumn("ItemOptionTypeID", DataReader) = True Then obj.ItemOptionTypeID = WC_Data.GetDataReaderItemValue("ItemOptionTypeID", DataReader)
        If WC_Data.DataReaderHasColumn("Title", DataReader) = True Then obj.Title = WC_Data.GetDataReaderItemValue("Title", DataReader)
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then obj.Descr = WC_Data.GetDataReaderItemValue("Descr", DataReader)
        If WC_Data.DataReaderHasColumn("AddToPrice", DataReader) = True Then obj.AddToPrice = WC_Data.GetDataReaderItemValue("AddToPrice", DataReader)
        If WC_Data.DataReaderHasColumn("AddToShippingUnits", DataReader) = True Then obj.AddToShippingUnits = WC_Data.GetDataReaderItemValue("AddToShippingUnits", DataReader)
        If WC_Data.DataReaderHasColumn("AddToShippingPrice", DataReader) = True Then obj.AddToShippingPrice = WC_Data.GetDataReaderItemValue("AddToShippingPrice", DataReader)
        If WC_Data.DataReaderHasColumn("SortOrder", DataReader) = True Then obj.SortOrder = WC_Data.GetDataReaderItemValue("SortOrder", DataReader)
    End Sub

End Class
