' Stores and reads rows of the Budget table as WC_Budget objects. Reads also join in the budget
' type, user and revenue item names. Insert and Update first reject an object whose type, user,
' item, profile, month and year match another row, then stamp the audit fields and run SQL text
' through a fresh data access object. Save opens one connection and transaction and places them in
' the inherited TransactionConnection and TransactionObject fields, so the single-row methods join
' them. It then dispatches each object by its collection state and commits. Readers map columns
' through MapDataReaderToObject and record the loaded values as each object's originals.
Option Explicit On
Option Infer On

Imports WelviNo
Imports System.Web

Public Class WC_BudgetManager : Inherits WC_DataManagerBase

#Region " Public Methods "

#Region " Standard CRUD Methods "

    ''' <summary>
    ''' Perform an insert for the passed Budget object against the database.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_Budget)
        ' The duplicate check runs before any audit stamping, so a rejected object keeps its
        ' previous DateCreated, DateChanged and ChangedBy values.
        If DuplicateBudgetEntryExists(obj) Then
            Throw New Exception("A Budget Entry Already Exists For This Criteria.")
        End If
        ' Both dates are set from the clock as strings, and GetDateSQLValue turns them back into
        ' SQL values below. ChangedBy is the user name held by the running application instance.
        obj.DateCreated = Date.Now.ToString
        obj.DateChanged = Date.Now.ToString
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

        Try
            Dim SQL As String
            SQL = "Insert Into Budget(BudgetTypeID, Descr, Usernum, ItemNum, ProfileID, Month, Year, Quota, Target, Actual, DateCreated, DateChanged, ChangedBy)" & _
                  "VALUES(" & _
                  obj.BudgetTypeID.ToString & ", " & _
                  WC_Data.GetStringSQLValue(obj.Descr, 254) & ", " & _
                  obj.Usernum.ToString & ", " & _
                  obj.ItemNum.ToString & ", " & _
                  obj.ProfileID.ToString & ", " & _
                  obj.Month.ToString & ", " & _
                  obj.Year.ToString & ", " & _
                  obj.Quota.ToString & ", " & _
                  obj.Target.ToString & ", " & _
                  obj.Actual.ToString & ", " & _
                  WC_Data.GetDateSQLValue(obj.DateCreated) & ", " & _
                  WC_Data.GetDateSQLValue(obj.DateChanged) & ", " & _
                  WC_Data.GetStringSQLValue(obj.ChangedBy, 50) & _
                  ")"

            ' When Save has set TransactionConnection, the insert runs on that connection inside
            ' its transaction; otherwise Nothing is passed for both. The value returned by
            ' ExecuteInsertCommand becomes BudgetID, and a nonzero value stops a later Save from
            ' forcing the object into the Added state.
            Dim DataAccess = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                obj.BudgetID = DataAccess.ExecuteInsertCommand(SQL, TransactionConnection, TransactionObject)
            Else
                obj.BudgetID = DataAccess.ExecuteInsertCommand(SQL, Nothing, Nothing)
            End If
            DataAccess.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Update the database with the Budget object.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_Budget)
        ' For a stored object the duplicate check leaves out its own BudgetID, so saving it with
        ' its key unchanged is not reported as a duplicate.
        If DuplicateBudgetEntryExists(obj) Then
            Throw New Exception("A Budget Entry Already Exists For This Criteria.")
        End If
        ' Only DateChanged and ChangedBy are refreshed. DateCreated is written back from the
        ' object as it stands, so the object must carry the value loaded from the database or the
        ' stored creation date is replaced.
        obj.DateChanged = Date.Now.ToString
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

        Try
            Dim SQL As String
            ' Every column except BudgetID is rewritten from the object, and the row is chosen by
            ' BudgetID alone.
            SQL = "Update Budget Set " & _
                  "BudgetTypeID = " & obj.BudgetTypeID.ToString & ", " & _
                  "Descr = " & WC_Data.GetStringSQLValue(obj.Descr, 254) & ", " & _
                  "Usernum = " & obj.Usernum.ToString & ", " & _
                  "ItemNum = " & obj.ItemNum.ToString & ", " & _
                  "ProfileID = " & obj.ProfileID.ToString & ", " & _
                  "Month = " & obj.Month.ToString & ", " & _
                  "Year = " & obj.Year.ToString & ", " & _
                  "Quota = " & obj.Quota.ToString & ", " & _
                  "Target = " & obj.Target.ToString & ", " & _
                  "Actual = " & obj.Actual.ToString & ", " & _
                  "DateCreated = " & WC_Data.GetDateSQLValue(obj.DateCreated) & ", " & _
                  "DateChanged = " & WC_Data.GetDateSQLValue(obj.DateChanged) & ", " & _
                  "ChangedBy = " & WC_Data.GetStringSQLValue(obj.ChangedBy, 50) & _
                  " Where BudgetID = " & obj.BudgetID.ToString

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
    ''' Deletes by BudgetID only; no other property of the object is read. Like Insert and Update,
    ''' it joins Save's transaction when one is set.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_Budget)
        Try
            Dim SQL As String = "Delete From Budget Where BudgetID = " & obj.BudgetID.ToString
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
    ''' Applies every pending change in objCollection as one unit. The connection is opened here and
    ''' a ReadUncommitted transaction begun, then both are stored in the inherited fields that
    ''' Insert, Update and Delete check.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_Budget))
        Dim DataAccess As WC_Data = InitializeDataAccessLayer()
        DataAccess.Connection.Open()
        Dim localTransaction As SqlClient.SqlTransaction
        localTransaction = DataAccess.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            TransactionConnection = DataAccess.Connection
            TransactionObject = localTransaction
            For Each obj As WC_Budget In objCollection
                ' An object with BudgetID 0 has never been stored, so it is inserted whatever
                ' state it carries. For example, an object with ID 0 marked Modified or even
                ' Removed becomes Added and goes to Insert.
                If obj.BudgetID = 0 Then
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If

                ' Objects in any state other than these three, such as Unchanged, are skipped.
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj)
                End Select
            Next

            ' States are reset to Unchanged only after the commit succeeds, so on failure every
            ' object keeps the collection state it had.
            localTransaction.Commit()

            For Each obj As WC_Budget In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' Any failure in the loop or the commit is passed with its exception to
            ' WC_SQLTransaction.RollBackTransaction; the Finally block disposes the data access
            ' object in every case.
            WC_SQLTransaction.RollBackTransaction(localTransaction, ex)
        Finally
            DataAccess.Dispose()
        End Try
    End Sub

#End Region

#Region " Get, Boolean and List Get Methods "

    ''' <summary>
    ''' Returns a boolean value that says if a Budget Entry for
    ''' this combination already exists
    ''' </summary>
    Public Function DuplicateBudgetEntryExists(ByVal obj As WC_Budget) As Boolean
        ' The result starts False and becomes True only when the count query returns more than
        ' zero.
        DuplicateBudgetEntryExists = False
        Dim da = InitializeDataAccessLayer()
        Try
            ' Descr, Quota, Target and Actual play no part in deciding whether an entry is a
            ' duplicate.
            Dim SQL As String = "Select Count(*) from Budget " & _
                                "Where BudgetTypeID = @BudgetTypeID And Usernum = @Usernum And ItemNum = @ItemNum And ProfileID = @ProfileID and MONTH = @Month and Year = @Year"

            da.AddParameterToSQLCommand("@BudgetTypeID", SqlDbType.Int)
            da.AddParameterToSQLCommand("@Usernum", SqlDbType.Int)
            da.AddParameterToSQLCommand("@ItemNum", SqlDbType.Int)
            da.AddParameterToSQLCommand("@ProfileID", SqlDbType.Int)
            da.AddParameterToSQLCommand("@Month", SqlDbType.Int)
            da.AddParameterToSQLCommand("@Year", SqlDbType.Int)

            da.SetSQLCommandParameterValue("@BudgetTypeID", obj.BudgetTypeID)
            da.SetSQLCommandParameterValue("@Usernum", obj.Usernum)
            da.SetSQLCommandParameterValue("@ItemNum", obj.ItemNum)
            da.SetSQLCommandParameterValue("@ProfileID", obj.ProfileID)
            da.SetSQLCommandParameterValue("@Month", obj.Month)
            da.SetSQLCommandParameterValue("@Year", obj.Year)
            ' A stored object's own row is left out: BudgetID 42 adds "and BudgetID <> 42", so
            ' only a different row with the same key counts. A new object with BudgetID 0 is
            ' compared against every row.
            If obj.BudgetID > 0 Then
                SQL += " and BudgetID <> @BudgetID"
                da.AddParameterToSQLCommand("@BudgetID", SqlDbType.Int)
                da.SetSQLCommandParameterValue("@BudgetID", obj.BudgetID)
            End If

            ' The count runs on this method's own data access object with Nothing for connection
            ' and transaction, not on the shared TransactionConnection. A count of 1 or more
            ' returns True.
            Dim ItemFound As Integer = CInt(da.ExecuteScalarCommand(SQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing))
            If ItemFound > 0 Then DuplicateBudgetEntryExists = True

        Catch ex As Exception
            Throw ex
        Finally
            da.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Returns the Budget by given ID
    ''' </summary>
    Public Function GetBudget(ByVal BudgetID As Integer) As WC_Budget
        ' An empty WC_Budget is returned when BudgetID is 0 or less or no row matches, so callers
        ' get a new object rather than Nothing.
        GetBudget = New WC_Budget
        Dim da = InitializeDataAccessLayer()
        Try
            If BudgetID > 0 Then
                ' Left outer joins keep the budget row even when its type, user or item has no
                ' matching row.
                Dim SQL = "Select Budget.*, BudgetType.BudgetType, Users.UserName, RevenueItems.ItemName " & _
                          "From Budget " & _
                          "Left Outer Join BudgetType On Budget.BudgetTypeID = BudgetType.BudgetTypeID " & _
                          "Left Outer Join Users On Users.UserNUm = Budget.UserNum " & _
                          "Left Outer Join RevenueItems On RevenueItems.ItemNum = Budget.ItemNum " & _
                          "Where BudgetID = " & BudgetID.ToString
                da.OpenDataReader(SQL, CommandType.Text, Nothing)
                ' Each row read is mapped onto the same object and then marked as its original
                ' values, so with one matching row that row fills the result.
                Do While da.DataReader.Read
                    MapDataReaderToObject(da.DataReader, GetBudget)
                    GetBudget.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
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
    ''' Returns all Budget entries for a given year
    ''' </summary>
    Public Function GetBudgetList(ByVal Year As Integer) As List(Of WC_Budget)
        ' A Year of 0 or less returns an empty list without running a query.
        GetBudgetList = New List(Of WC_Budget)
        Dim da = InitializeDataAccessLayer()
        Try
            If Year > 0 Then
                Dim SQL = "Select Budget.*, BudgetType.BudgetType, Users.UserName, RevenueItems.ItemName " & _
                          "From Budget " & _
                          "Left Outer Join BudgetType On Budget.BudgetTypeID = BudgetType.BudgetTypeID " & _
                          "Left Outer Join Users On Users.UserNUm = Budget.UserNum " & _
                          "Left Outer Join RevenueItems On RevenueItems.ItemNum = Budget.ItemNum " & _
                          "Where Year = " & Year.ToString

                da.OpenDataReader(SQL, CommandType.Text, Nothing)
                ' Each row gets its own WC_Budget, mapped and marked with its loaded values as
                ' originals. Rows are added in the order the reader returns them, since the query
                ' has no Order By.
                Do While da.DataReader.Read
                    Dim obj As New WC_Budget
                    MapDataReaderToObject(da.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    GetBudgetList.Add(obj)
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
    ''' Get a List of Years that are distinct in the Budgets
    ''' </summary>
    Public Function GetYearsInBudget() As List(Of Integer)
        ' Each year is returned once, in ascending order; rows with Year 5, 7 and 7 give [5, 7].
        ' There is no Catch here, so exceptions reach the caller after the data access object is
        ' disposed.
        GetYearsInBudget = New List(Of Integer)
        Dim da = InitializeDataAccessLayer()
        Try
            Dim SQL = "SELECT DISTINCT Year From Budget ORDER BY Year"
            da.OpenDataReader(SQL, CommandType.Text, Nothing)
            Do While da.DataReader.Read
                GetYearsInBudget.Add(CInt(WC_Data.GetDataReaderItemValue("Year", da.DataReader)))
            Loop
            da.CloseDataReader()
        Finally
            da.Dispose()
        End Try
    End Function

#End Region


    ''' <summary>
    ''' Copies onto the WC_Budget only the columns the reader actually contains, so queries
    ''' returning fewer columns can share this mapper; a missing column leaves its property
    ''' unchanged. Integers go through CInt, amounts through CDbl and dates through CDate.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_Budget)
        If WC_Data.DataReaderHasColumn("BudgetID", DataReader) = True Then
            obj.BudgetID = CInt(WC_Data.GetDataReaderItemValue("BudgetID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("BudgetTypeID", DataReader) = True Then
            obj.BudgetTypeID = CInt(WC_Data.GetDataReaderItemValue("BudgetTypeID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then
            obj.Descr = CStr(WC_Data.GetDataReaderItemValue("Descr", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Usernum", DataReader) = True Then
            obj.Usernum = CInt(WC_Data.GetDataReaderItemValue("Usernum", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ItemNum", DataReader) = True Then
            obj.ItemNum = CInt(WC_Data.GetDataReaderItemValue("ItemNum", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then
            obj.ProfileID = CInt(WC_Data.GetDataReaderItemValue("ProfileID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Month", DataReader) = True Then
            obj.Month = CInt(WC_Data.GetDataReaderItemValue("Month", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Year", DataReader) = True Then
            obj.Year = CInt(WC_Data.GetDataReaderItemValue("Year", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Quota", DataReader) = True Then
            obj.Quota = CDbl(WC_Data.GetDataReaderItemValue("Quota", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Target", DataReader) = True Then
            obj.Target = CDbl(WC_Data.GetDataReaderItemValue("Target", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Actual", DataReader) = True Then
            obj.Actual = CDbl(WC_Data.GetDataReaderItemValue("Actual", DataReader))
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
        If WC_Data.DataReaderHasColumn("BudgetType", DataReader) = True Then
            obj.BudgetType = CStr(WC_Data.GetDataReaderItemValue("BudgetType", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("UserName", DataReader) = True Then
            obj.UserName = CStr(WC_Data.GetDataReaderItemValue("UserName", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ItemName", DataReader) = True Then
            obj.ItemName = CStr(WC_Data.GetDataReaderItemValue("ItemName", DataReader))
        End If
        ' MonthName is filled only for months 1 to 12, which keeps MonthName from raising its
        ' ArgumentException. Month 3 gives the full local name of the third month, while 0 or 13
        ' leaves the property as it was.
        If obj.Month >= 1 And obj.Month <= 12 Then
            obj.MonthName = MonthName(obj.Month, False)
        End If
    End Sub

#End Region

End Class
