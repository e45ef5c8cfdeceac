' Saves and loads credit card contact records in the CC_ContactInfo table by building SQL text
' from an object's properties and passing it to a WC_Data instance. Insert, Update and Delete each
' run either alone or, when given a connection and transaction, inside a caller's transaction.
' Save opens one connection, starts one transaction and routes each list item to one of those
' three by its collection state, committing only after the whole loop finishes. The two read
' methods fetch rows by ID or by transaction ID, fill new objects through the shared
' MapDataReaderToObject, and mark the loaded values as each object's originals.
Imports WelviNo

Public Class WC_CreditCardContactInfoManager
	Inherits WC_DataManagerBase

    ''' <summary>
    ''' Adds one row and stores the value returned by ExecuteInsertCommand in obj.ID, so the object
    ''' carries its new key after the call.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_CreditCardContactInfo, Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)
        Dim DataAccessLayer As WC_Data
        ' With a caller's connection, the data layer is built from that connection's connection
        ' string so it targets the same database as the open transaction; otherwise the default
        ' layer from InitializeDataAccessLayer is used.
        If TransactionConnection IsNot Nothing Then
            DataAccessLayer = New WC_Data(TransactionConnection.ConnectionString)
        Else
            DataAccessLayer = InitializeDataAccessLayer()
        End If
        Try
            ' The column list and the VALUES list must stay in the same order. CC_TransactionID is
            ' written as its integer text directly, while strings and booleans go through the
            ' WC_Data helpers.
            Dim Sql As String = "Insert Into CC_ContactInfo(Name, Address1, Address2, City, State, Zip, ZipExt, County, Country, Phone, Ext, Email, IsCCAddress, CC_TransactionID, IsRefund)" & _
        "VALUES(" & WC_Data.GetStringSQLValue(obj.Name) & ", " & WC_Data.GetStringSQLValue(obj.Address1) & ", " & WC_Data.GetStringSQLValue(obj.Address2) & ", " & WC_Data.GetStringSQLValue(obj.City) & ", " & WC_Data.GetStringSQLValue(obj.State) & ", " & WC_Data.GetStringSQLValue(obj.Zip) & ", " & WC_Data.GetStringSQLValue(obj.ZipExt) & ", " & WC_Data.GetStringSQLValue(obj.County) & ", " & WC_Data.GetStringSQLValue(obj.Country) & ", " & WC_Data.GetStringSQLValue(obj.Phone) & ", " & WC_Data.GetStringSQLValue(obj.Ext) & ", " & WC_Data.GetStringSQLValue(obj.Email) & ", " & WC_Data.GetBooleanSQLValue(obj.IsCCAddress) & ", " & obj.CC_TransactionID.ToString() & ", " & WC_Data.GetBooleanSQLValue(obj.IsRefund) & ")"
            If TransactionConnection IsNot Nothing Then
                obj.ID = DataAccessLayer.ExecuteInsertCommand(Sql, TransactionConnection, TransactionObject)
            Else
                obj.ID = DataAccessLayer.ExecuteInsertCommand(Sql, Nothing, Nothing)
            End If
            DataAccessLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites every column of the row whose ID equals obj.ID. Unlike Insert, the data layer
    ''' always comes from InitializeDataAccessLayer, and the passed connection and transaction only
    ''' decide where the command runs.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_CreditCardContactInfo, Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
                ' If no row has this ID, the UPDATE matches nothing and no row changes.
                Dim Sql As String = "Update CC_ContactInfo Set Name = " & WC_Data.GetStringSQLValue(obj.Name) & ", Address1 = " & WC_Data.GetStringSQLValue(obj.Address1) & ", Address2 = " & WC_Data.GetStringSQLValue(obj.Address2) & ", City = " & WC_Data.GetStringSQLValue(obj.City) & ", State = " & WC_Data.GetStringSQLValue(obj.State) & ", Zip = " & WC_Data.GetStringSQLValue(obj.Zip) & ", ZipExt = " & WC_Data.GetStringSQLValue(obj.ZipExt) & ", County = " & WC_Data.GetStringSQLValue(obj.County) & ", Country = " & WC_Data.GetStringSQLValue(obj.Country) & ", Phone = " & WC_Data.GetStringSQLValue(obj.Phone) & ", Ext = " & WC_Data.GetStringSQLValue(obj.Ext) & ", Email = " & WC_Data.GetStringSQLValue(obj.Email) & ", IsCCAddress = " & WC_Data.GetBooleanSQLValue(obj.IsCCAddress) & ", CC_TransactionID = " & obj.CC_TransactionID.ToString() & ", IsRefund = " & WC_Data.GetBooleanSQLValue(obj.IsRefund) & " Where ID = " & obj.ID.ToString()
            Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                DataAccessLayer.ExecuteUpdateCommand(Sql, TransactionConnection, TransactionObject)
            Else
                DataAccessLayer.ExecuteUpdateCommand(Sql, Nothing, Nothing)
            End If
            DataAccessLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Delete(ByVal obj As WC_CreditCardContactInfo, Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
                ' Only obj.ID identifies the row. The other properties of obj are not used.
                Dim Sql As String = "Delete From CC_ContactInfo Where ID = " & obj.ID.ToString()
            Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                DataAccessLayer.ExecuteDeleteCommand(Sql, TransactionConnection, TransactionObject)
            Else
                DataAccessLayer.ExecuteDeleteCommand(Sql, Nothing, Nothing)
            End If
            DataAccessLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Example: for items with ID 0 and state Unchanged, ID 7 Modified, ID 9 Removed and ID 12
    ''' Unchanged, the first is forced to Added and inserted, 7 is updated, 9 is deleted and 12 is
    ''' skipped. All of these run in one transaction.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_CreditCardContactInfo))
        Dim DataAccessLayer As WC_Data
        Dim Transaction As SqlClient.SqlTransaction
        DataAccessLayer = InitializeDataAccessLayer()
        ' The connection is opened here because BeginTransaction needs an open connection. The
        ' same connection is then handed to each Insert, Update and Delete call.
        DataAccessLayer.Connection.Open()
        ' The transaction uses the ReadUncommitted isolation level.
        Transaction = DataAccessLayer.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            For Each obj In objCollection
                ' An ID of 0 overrides whatever state the item had, so even an item marked Removed
                ' is inserted when its ID is 0.
                If obj.ID = 0 Then
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, DataAccessLayer.Connection, Transaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, DataAccessLayer.Connection, Transaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, DataAccessLayer.Connection, Transaction)
                End Select
            Next
            ' Commit is reached only after every item has been processed. An exception from any
            ' item skips the commit and goes to the Catch block instead.
            Transaction.Commit()
            ' States are reset to Unchanged only after a successful commit. After a failure, the
            ' items keep the states they had going in.
            For Each obj In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' The open transaction and the caught exception are both passed to
            ' WC_SQLTransaction.RollBackTransaction.
            WC_SQLTransaction.RollBackTransaction(Transaction, ex)
        Finally
            ' The Finally block disposes the data layer on both the success path and the failure
            ' path.
            DataAccessLayer.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' An empty ConnectionString selects the default data layer. The rows come back in the order
    ''' the reader returns them, not in the order of IDs, and IDs with no matching row simply add
    ''' nothing.
    ''' </summary>
    Public Function GetCC_ContactInfoList(ByVal IDs As List(Of Integer), Optional ByVal ConnectionString As String = "") As List(Of WC_CreditCardContactInfo)
        Dim CC_ContactInfoList As New List(Of WC_CreditCardContactInfo)
        Dim DataAccessLayer As WC_Data
        If ConnectionString = "" Then
            DataAccessLayer = InitializeDataAccessLayer()
        Else
            DataAccessLayer = New WC_Data(ConnectionString)
        End If
        Try
            ' The ID list is turned into text by WC_ListHelper.ConvertListToCommaSeperatedString
            ' and placed inside the IN clause.
            Dim Sql As String = "Select * From CC_ContactInfo Where ID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(IDs, False) & ")"
            DataAccessLayer.OpenDataReader(Sql, CommandType.Text, Nothing)
            Do While DataAccessLayer.DataReader.Read()
                Dim CC_ContactInfo As New WC_CreditCardContactInfo
                MapDataReaderToObject(DataAccessLayer.DataReader, CC_ContactInfo)
                ' Records the freshly loaded values as the object's original property values
                ' before the object is returned.
                CC_ContactInfo.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                CC_ContactInfoList.Add(CC_ContactInfo)
            Loop
            DataAccessLayer.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            DataAccessLayer.Dispose()
        End Try
        Return CC_ContactInfoList
    End Function

    ''' <summary>
    ''' Returns an empty list without touching the database when the list is Nothing or holds no
    ''' positive value. For example, {0, -1} returns an empty list, while {0, 4} passes the check
    ''' and queries with both values.
    ''' </summary>
    Public Function GetCreditCardContactInfoByTransactionIds(CC_TransactionIds As List(Of Integer)) As List(Of WC_CreditCardContactInfo)
        Dim CreditCardContactInfoList As New List(Of WC_CreditCardContactInfo)
        If CC_TransactionIds IsNot Nothing AndAlso CC_TransactionIds.Any(Function(x) x > 0) Then
            Dim DataAccessLayer As WC_Data
            ' ConnectionString is not a parameter of this method, so the value comes from a member
            ' reachable from this class.
            If ConnectionString = "" Then
                DataAccessLayer = InitializeDataAccessLayer()
            Else
                DataAccessLayer = New WC_Data(ConnectionString)
            End If
            Try
                ' Matches rows on CC_TransactionId rather than on ID, so one transaction ID can
                ' return several contact records.
                Dim Sql As String = "Select * From CC_ContactInfo Where CC_TransactionId in (" & WC_ListHelper.ConvertListToCommaSeperatedString(CC_TransactionIds, False) & ")"
                DataAccessLayer.OpenDataReader(Sql, CommandType.Text, Nothing)
                Do While DataAccessLayer.DataReader.Read()
                    Dim creditCardContactInfo As New WC_CreditCardContactInfo
                    MapDataReaderToObject(DataAccessLayer.DataReader, creditCardContactInfo)
                    creditCardContactInfo.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    CreditCardContactInfoList.Add(creditCardContactInfo)
                Loop
                DataAccessLayer.CloseDataReader()
            Catch ex As Exception
                Throw ex
            Finally
                DataAccessLayer.Dispose()
            End Try
        End If
        Return CreditCardContactInfoList
    End Function

    ''' <summary>
    ''' Sets each property only when the reader has a column of that name. A query that selects
    ''' fewer columns leaves the other properties at their previous values. The method is Shared, so
    ''' it can map rows for other callers too.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_CreditCardContactInfo)
        ' ID and CC_TransactionID are converted with CInt, and IsCCAddress and IsRefund with
        ' CBool. Those conversions throw if the value from GetDataReaderItemValue cannot be
        ' converted.
        If WC_Data.DataReaderHasColumn("ID", DataReader) = True Then obj.ID = CInt(WC_Data.GetDataReaderItemValue("ID", DataReader))
        If WC_Data.DataReaderHasColumn("Name", DataReader) = True Then obj.Name = CStr(WC_Data.GetDataReaderItemValue("Name", DataReader))
        If WC_Data.DataReaderHasColumn("Address1", DataReader) = True Then obj.Address1 = CStr(WC_Data.GetDataReaderItemValue("Address1", DataReader))
        If WC_Data.DataReaderHasColumn("Address2", DataReader) = True Then obj.Address2 = CStr(WC_Data.GetDataReaderItemValue("Address2", DataReader))
        If WC_Data.DataReaderHasColumn("City", DataReader) = True Then obj.City = CStr(WC_Data.GetDataReaderItemValue("City", DataReader))
        If WC_Data.DataReaderHasColumn("State", DataReader) = True Then obj.State = CStr(WC_Data.GetDataReaderItemValue("State", DataReader))
        If WC_Data.DataReaderHasColumn("Zip", DataReader) = True Then obj.Zip = CStr(WC_Data.GetDataReaderItemValue("Zip", DataReader))
        If WC_Data.DataReaderHasColumn("ZipExt", DataReader) = True Then obj.ZipExt = CStr(WC_Data.GetDataReaderItemValue("ZipExt", DataReader))
        If WC_Data.DataReaderHasColumn("County", DataReader) = True Then obj.County = CStr(WC_Data.GetDataReaderItemValue("County", DataReader))
        If WC_Data.DataReaderHasColumn("Country", DataReader) = True Then obj.Country = CStr(WC_Data.GetDataReaderItemValue("Country", DataReader))
        If WC_Data.DataReaderHasColumn("Phone", DataReader) = True Then obj.Phone = CStr(WC_Data.GetDataReaderItemValue("Phone", DataReader))
        If WC_Data.DataReaderHasColumn("Ext", DataReader) = True Then obj.Ext = CStr(WC_Data.GetDataReaderItemValue("Ext", DataReader))
        If WC_Data.DataReaderHasColumn("Email", DataReader) = True Then obj.Email = CStr(WC_Data.GetDataReaderItemValue("Email", DataReader))
        If WC_Data.DataReaderHasColumn("IsCCAddress", DataReader) = True Then obj.IsCCAddress = CBool(WC_Data.GetDataReaderItemValue("IsCCAddress", DataReader))
        If WC_Data.DataReaderHasColumn("CC_TransactionID", DataReader) = True Then obj.CC_TransactionID = CInt(WC_Data.GetDataReaderItemValue("CC_TransactionID", DataReader))
        If WC_Data.DataReaderHasColumn("IsRefund", DataReader) = True Then obj.IsRefund = CBool(WC_Data.GetDataReaderItemValue("IsRefund", DataReader))
    End Sub

End Class
