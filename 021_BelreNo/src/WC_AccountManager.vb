' Loads and saves rows of the Accounts table by building SQL text and running it through a new
' WC_Data instance for each operation. Insert, Update and Delete can each run on their own, or
' join a connection and transaction passed in by the caller. Save runs those three over a list
' inside one transaction that it opens itself, picking the statement from each item's collection
' state. The read methods turn rows into objects through MapDataReaderToObject and then record the
' loaded values as each object's originals. One DataTable of checkbook-linked accounts is cached
' per instance and reused for every later lookup.
Imports System.Data.SqlClient
Imports System.Collections.Generic
Public Class WC_AccountManager
    ''' <summary>
    ''' Holds accounts whose CheckbookID is above zero. It stays Nothing until
    ''' IsAccountNumberAssociatedWithACheckbookRecord first runs, then is never reloaded, so later
    ''' changes to the table are not seen through this instance.
    ''' </summary>
    Private mobj_AccountsAssociatedWithCheckbooksDataTable As DataTable
    ''' <summary>
    ''' Text values are wrapped by WC_Data.GetStringSQLValue, while the two numeric IDs are appended
    ''' as plain ToString text. The value returned by ExecuteInsertCommand is written back to
    ''' obj.ID.
    ''' </summary>
    Public Sub Insert(ByVal obj As WelviNo.WC_Account, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim strSQL As String = _
                    "Insert Into Accounts(AccountNum, Descr, AccountingPackageID, CheckbookID, ExternalAccountId)" & _
                    "VALUES(" & WC_Data.GetStringSQLValue(obj.AccountNum) & ", " & _
                    WC_Data.GetStringSQLValue(obj.Descr) & ", " & _
                    obj.AccountingPackageID.ToString & ", " & _
                    obj.CheckbookID.ToString & ", " & _
                    WC_Data.GetStringSQLValue(obj.ExternalAccountId) & ")"

            Dim DataObj As New WC_Data("")
            ' A transaction is passed only when a connection is given; otherwise both are Nothing
            ' and WC_Data runs the command by itself.
            If TransactionConnection IsNot Nothing Then
                obj.ID = DataObj.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                obj.ID = DataObj.ExecuteInsertCommand(strSQL, Nothing, Nothing)
            End If
            DataObj.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Overwrites all five data columns of the row whose ID equals obj.ID, using the same value
    ''' formatting as Insert.
    ''' </summary>
    Public Sub Update(ByVal obj As WelviNo.WC_Account, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim strSQL As String = _
                    "Update Accounts Set " & _
                    "AccountNum = " & WC_Data.GetStringSQLValue(obj.AccountNum) & ", " & _
                    "Descr = " & WC_Data.GetStringSQLValue(obj.Descr) & ", " & _
                    "AccountingPackageID = " & obj.AccountingPackageID.ToString & ", " & _
                    "CheckbookID = " & obj.CheckbookID.ToString & ", " & _
                    "ExternalAccountId = " & WC_Data.GetStringSQLValue(obj.ExternalAccountId) & _
                    " Where ID = " & obj.ID.ToString

            Dim DataObj As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                DataObj.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                DataObj.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            End If
            DataObj.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Only obj.ID is used to find the row; the object's other properties play no part.
    ''' </summary>
    Public Sub Delete(ByVal obj As WelviNo.WC_Account, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim strSQL As String = _
                    "Delete From Accounts Where ID = " & obj.ID.ToString
            Dim DataObj As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                DataObj.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                DataObj.ExecuteDeleteCommand(strSQL, Nothing, Nothing)
            End If
            DataObj.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Opens the connection and starts one ReadUncommitted transaction before the loop, so every
    ''' insert, update and delete in the list is committed or rolled back together.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WelviNo.WC_Account))
        Dim DataObj As New WC_Data("")
        DataObj.Connection.Open()
        Dim ObjTransaction As SqlTransaction = DataObj.Connection.BeginTransaction(Data.IsolationLevel.ReadUncommitted)
        Try

            For Each obj As WelviNo.WC_Account In objCollection
                ' An ID of 0 forces the Added state whatever the item was marked. For example, the
                ' items {ID 0, Removed}, {ID 5, Modified} and {ID 7, Unchanged} give an insert, an
                ' update of row 5, and no statement for row 7.
                If obj.ID = 0 Then obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                Select Case obj.ObjectCollectionState
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, DataObj.Connection, ObjTransaction)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, DataObj.Connection, ObjTransaction)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, DataObj.Connection, ObjTransaction)
                End Select
            Next
            ' States are reset only after Commit succeeds. If any statement fails, the states stay
            ' as they were, so saving the same list again repeats the same statements. Removed
            ' items are also marked Unchanged but stay in the list.
            ObjTransaction.Commit()
            For Each obj As WelviNo.WC_Account In objCollection
                obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' The rollback and the original exception are both handed to
            ' WC_SQLTransaction.RollBackTransaction.
            WC_SQLTransaction.RollBackTransaction(ObjTransaction, ex)
        Finally
            DataObj.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' An empty IDs list returns an empty collection without querying. Otherwise the IDs are joined
    ''' into an IN clause by WC_ListHelper.
    ''' </summary>
    Public Function GetAccountsList(ByVal IDs As List(Of Integer)) As List(Of WelviNo.WC_Account)
        Dim objCollection As New List(Of WelviNo.WC_Account)
        Dim DataObj As New WC_Data("")
        Try
            If IDs.Count > 0 Then
                Dim strSQL As String = "Select * From Accounts Where ID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(IDs, False) & ")"
                DataObj.OpenDataReader(strSQL, CommandType.Text, Nothing)
                While DataObj.DataReader.Read
                    Dim obj As New WelviNo.WC_Account
                    MapDataReaderToObject(DataObj.DataReader, obj)
                    ' Records the just-loaded values as the object's original values, so it starts
                    ' out matching the database row.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(obj)
                End While
                DataObj.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            DataObj.Dispose()
        End Try
        Return objCollection
    End Function

    ''' <summary>
    ''' Returns every account, sorted by AccountNum.
    ''' </summary>
    Public Function GetAllAccounts() As List(Of WelviNo.WC_Account)
        Dim objCollection As New List(Of WelviNo.WC_Account)
        Dim DataObj As New WC_Data("")
        Try
            Dim strSQL As String = "Select * From Accounts Order By AccountNum"
            DataObj.OpenDataReader(strSQL, CommandType.Text, Nothing)
            While DataObj.DataReader.Read
                Dim obj As New WelviNo.WC_Account
                MapDataReaderToObject(DataObj.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objCollection.Add(obj)
            End While
            DataObj.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            DataObj.Dispose()
        End Try
        Return objCollection
    End Function
    ''' <summary>
    ''' Same mapping as GetAllAccounts, limited to one AccountingPackageID and sorted by AccountNum.
    ''' </summary>
    Public Function GetAllAccountsForAccountingPackage(ByVal AccountingPackageID As Integer) As List(Of WelviNo.WC_Account)
        Dim objCollection As New List(Of WelviNo.WC_Account)
        Dim DataObj As New WC_Data("")
        Try
            Dim strSQL As String = "Select * From Accounts " & _
                    " Where AccountingPackageID = " & AccountingPackageID.ToString & _
                    " Order By AccountNum"
            DataObj.OpenDataReader(strSQL, CommandType.Text, Nothing)
            While DataObj.DataReader.Read
                Dim obj As New WelviNo.WC_Account
                MapDataReaderToObject(DataObj.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objCollection.Add(obj)
            End While
            DataObj.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            DataObj.Dispose()
        End Try
        Return objCollection
    End Function
    ''' <summary>
    ''' The table declares only Account and Descr. The query also returns CheckbookID, which Fill
    ''' adds as a third column because a data adapter's default schema action adds unknown columns.
    ''' </summary>
    Public Function GetAccountNumbersAssociatedWithCheckbooks() As DataTable
        Dim dt As New DataTable("Accounts")
        Dim Account As New DataColumn("Account", GetType(System.String))
        Dim Description As New DataColumn("Descr", GetType(System.String))
        dt.Columns.Add(Account)
        dt.Columns.Add(Description)
        Try
            Dim objData As New WC_Data("")
            objData.GetDataAdapter("Select AccountNum as Account, Descr, CheckbookID From Accounts Where CheckBookID > 0 Order By AccountNum", Nothing, Nothing, CommandType.Text, Nothing).Fill(dt)
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' Compares trimmed, upper-cased text, so " ab12 " matches "AB12". The first call fills the
    ''' cache, and later calls read only the cached rows. The loop scans every row, and the result
    ''' can only change from False to True.
    ''' </summary>
    Public Function IsAccountNumberAssociatedWithACheckbookRecord(ByVal AccountNumber As String) As Boolean
        Dim blnResults As Boolean = False
        Try
            If mobj_AccountsAssociatedWithCheckbooksDataTable Is Nothing Then
                mobj_AccountsAssociatedWithCheckbooksDataTable = GetAccountNumbersAssociatedWithCheckbooks()
            End If
            For Each dr As DataRow In mobj_AccountsAssociatedWithCheckbooksDataTable.Rows
                If dr("Account").ToString.Trim.ToUpper = AccountNumber.Trim.ToUpper Then
                    blnResults = True
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return blnResults
    End Function
    ''' <summary>
    ''' Single quotes in the account number are doubled before it is put in the literal. The scalar
    ''' is requested as a number and converted with CInt.
    ''' </summary>
    Public Function GetCheckBookID(ByVal AccountNumber As String) As Integer
        Dim intResults As Integer = 0
        Try
            Dim ObjData As New WC_Data("")
            intResults = CInt(ObjData.ExecuteScalarCommand("Select CheckbookID From Accounts Where AccountNum = '" & AccountNumber.Replace("'", "''") & "' Order By AccountNum", WC_Data.ExpectedType.NumberType, Nothing, Nothing))
            ObjData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return intResults
    End Function
    ''' <summary>
    ''' A Nothing account number returns an empty string without querying. Top 1 returns one
    ''' description when several rows share the same number.
    ''' </summary>
    Public Function GetAccountDescription(ByVal AccountNumber As String) As String
        Dim strResults As String = ""
        If AccountNumber IsNot Nothing Then
            Try
                Dim ObjData As New WC_Data("")
                Dim strSQL As String = "Select Top 1 Descr From Accounts Where AccountNum = '" & AccountNumber.Replace("'", "''") & "'"
                strResults = ObjData.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.StringType, Nothing, Nothing).ToString
                ObjData.Dispose()
            Catch ex As Exception
                Throw ex
            End Try
        End If
        Return strResults
    End Function
    ''' <summary>
    ''' Each property is set only when the reader has that column, so a narrower SELECT leaves the
    ''' other properties unchanged. Values come through GetDataReaderItemValue and are converted
    ''' with CInt or CStr.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WelviNo.WC_Account)
        If WC_Data.DataReaderHasColumn("ID", DataReader) = True Then obj.ID = CInt(WC_Data.GetDataReaderItemValue("ID", DataReader))
        If WC_Data.DataReaderHasColumn("AccountNum", DataReader) = True Then obj.AccountNum = CStr(WC_Data.GetDataReaderItemValue("AccountNum", DataReader))
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then obj.Descr = CStr(WC_Data.GetDataReaderItemValue("Descr", DataReader))
        If WC_Data.DataReaderHasColumn("AccountingPackageID", DataReader) = True Then obj.AccountingPackageID = CInt(WC_Data.GetDataReaderItemValue("AccountingPackageID", DataReader))
        If WC_Data.DataReaderHasColumn("CheckbookID", DataReader) = True Then obj.CheckbookID = CInt(WC_Data.GetDataReaderItemValue("CheckbookID", DataReader))
        If WC_Data.DataReaderHasColumn("ExternalAccountId", DataReader) = True Then obj.ExternalAccountId = CStr(WC_Data.GetDataReaderItemValue("ExternalAccountId", DataReader))
    End Sub
End Class
