' Loads, saves and deletes rows of the RevenueItems table and maps each row onto a WC_RevenueItem.
' It also keeps each item's department and location entries in the external system map, through
' WC_ExternalSystemMapManager. Reads build SQL, open a WC_Data reader and pass each row through
' MapDataReaderToObject, which fills only the columns present and adds the two external references
' when the matching Include flags are set. Insert, Update and Delete run on a caller-supplied
' connection and transaction when one is given, and Save wraps a whole list in one transaction,
' choosing each operation from the item's collection state. Deleting an item removes its external
' map entries first, then the row.
Imports WelviNo

''' <summary>
''' Takes InitializeDataAccessLayer, ConnectionString and the TransactionConnection and
''' TransactionObject pair from WC_DataManagerBase; that pair is handed to the map manager when
''' related maps are deleted.
''' </summary>
Public Class WC_RevenueItemManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' Adds obj as a new row and writes the key returned by ExecuteInsertCommand back into
    ''' obj.ItemNum, so the caller holds the stored item's number after the call. When
    ''' TransactionConnection is given, the insert runs on it with TransactionObject, which lets
    ''' Save put many inserts in one transaction; otherwise WC_Data runs the command without one.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_RevenueItem, Optional ByVal TransactionConnection As System.Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        ' Both timestamps are set here and overwrite whatever the caller put there, so a new row
        ' starts with creation and change times taken at insert time.
        obj.DateCreated = System.DateTime.Now.ToString
        obj.DateChanged = System.DateTime.Now.ToString
        Try
            ' The column list and the VALUES list follow the same order, one entry per column. A
            ' new column must go at the same position in both lists, in Update and in
            ' MapDataReaderToObject. Strings, booleans and dates pass through WC_Data's SQL value
            ' helpers, while numeric properties are written with ToString.
            Dim strSQL As String = "Insert Into RevenueItems" & _
                                           "(ItemName, Descr, UnitPrice, Taxable, BasePrice, FlatFee, GLAccountNum, NormalBalance, DuesType, " & _
                                           "DateCreated, DateChanged, DeferredRevenue, DebitAccount, CreditAccount, " & _
                                           "CashBasis, TaxType, TaxPercent, TaxFlatAmount, Inactive, Pledge, " & _
                                           "ProposalDescr, ProposalPriceFormula, ProposalRenewalFormula, AgreementDescr, " & _
                                           "ProposalURL, AgreementURL, AccountingPackageID, PercentNotToDefer, RevenueGroupID, " & _
                                           "ClassTypeID, QboClassId, DefaultServicePeriodDays)" & _
            "VALUES(" & WC_Data.GetStringSQLValue(obj.ItemName) & ", " & _
            WC_Data.GetStringSQLValue(obj.Descr) & ", " & _
            obj.UnitPrice.ToString & ", " & _
            WC_Data.GetBooleanSQLValue(obj.Taxable) & ", " & _
            obj.BasePrice.ToString & ", " & _
            obj.FlatFee.ToString & ", " & _
            WC_Data.GetStringSQLValue(obj.GLAccountNum) & ", " & _
            WC_Data.GetStringSQLValue(obj.NormalBalance) & ", " & _
            WC_Data.GetBooleanSQLValue(obj.DuesType) & ", " & _
            WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & _
            WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & _
            WC_Data.GetBooleanSQLValue(obj.DeferredRevenue) & ", " & _
            WC_Data.GetStringSQLValue(obj.DebitAccount) & ", " & _
            WC_Data.GetStringSQLValue(obj.CreditAccount) & ", " & _
            WC_Data.GetBooleanSQLValue(obj.CashBasis) & ", " & _
            WC_Data.GetBooleanSQLValue(obj.TaxType) & ", " & _
            obj.TaxPercent.ToString & ", " & _
            obj.TaxFlatAmount.ToString & ", " & _
            WC_Data.GetBooleanSQLValue(obj.Inactive) & ", " & _
            WC_Data.GetBooleanSQLValue(obj.Pledge) & ", " & _
            WC_Data.GetStringSQLValue(obj.ProposalDescr) & ", " & _
            WC_Data.GetStringSQLValue(obj.ProposalPriceFormula) & ", " & _
            WC_Data.GetStringSQLValue(obj.ProposalRenewalFormula) & ", " & _
            WC_Data.GetStringSQLValue(obj.AgreementDescr) & ", " & _
            WC_Data.GetStringSQLValue(obj.ProposalURL) & ", " & _
            WC_Data.GetStringSQLValue(obj.AgreementURL) & ", " & _
            obj.AccountingPackageID.ToString & ", " & _
            obj.PercentNotToDefer.ToString & ", " & _
            obj.RevenueGroupID.ToString & ", " & _
            obj.ClassTypeID.ToString & ", " & _
            WC_Data.GetStringSQLValue(obj.QboClassId) & "," & _
            obj.DefaultServicePeriodDays.ToString & ")"

            Dim db As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                ' The returned value becomes the item's key, so an object saved through Save with
                ' ItemNum 0 leaves with its stored number.
                obj.ItemNum = db.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                obj.ItemNum = db.ExecuteInsertCommand(strSQL)
            End If
            db.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites every column of the row whose ItemNum equals obj.ItemNum with the object's current
    ''' values, so a property left at its default is stored as that default. DateCreated is written
    ''' back from the object too, so the object should be loaded first, for example through
    ''' GetRevenueItem, or the stored creation time is replaced.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_RevenueItem, Optional ByVal TransactionConnection As System.Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        ' Only the change time is refreshed here; the creation time keeps whatever value the
        ' object holds.
        obj.DateChanged = DateTime.Now.ToString
        Try
            Dim strSQL As String = "Update RevenueItems Set " & _
            "ItemName = " & WC_Data.GetStringSQLValue(obj.ItemName) & ", " & _
            "Descr = " & WC_Data.GetStringSQLValue(obj.Descr) & ", " & _
            "UnitPrice = " & obj.UnitPrice.ToString & ", " & _
            "Taxable = " & WC_Data.GetBooleanSQLValue(obj.Taxable) & ", " & _
            "BasePrice = " & obj.BasePrice.ToString & ", " & _
            "FlatFee = " & obj.FlatFee.ToString & ", " & _
            "GLAccountNum = " & WC_Data.GetStringSQLValue(obj.GLAccountNum) & ", " & _
            "NormalBalance = " & WC_Data.GetStringSQLValue(obj.NormalBalance) & ", " & _
            "DuesType = " & WC_Data.GetBooleanSQLValue(obj.DuesType) & ", " & _
            "DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & _
            "DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & _
            "DeferredRevenue = " & WC_Data.GetBooleanSQLValue(obj.DeferredRevenue) & ", " & _
            "DebitAccount = " & WC_Data.GetStringSQLValue(obj.DebitAccount) & ", " & _
            "CreditAccount = " & WC_Data.GetStringSQLValue(obj.CreditAccount) & ", " & _
            "CashBasis = " & WC_Data.GetBooleanSQLValue(obj.CashBasis) & ", " & _
            "TaxType = " & WC_Data.GetBooleanSQLValue(obj.TaxType) & ", " & _
            "TaxPercent = " & obj.TaxPercent.ToString & ", " & _
            "TaxFlatAmount = " & obj.TaxFlatAmount.ToString & ", " & _
            "Inactive = " & WC_Data.GetBooleanSQLValue(obj.Inactive) & ", " & _
            "Pledge = " & WC_Data.GetBooleanSQLValue(obj.Pledge) & ", " & _
            "ProposalDescr = " & WC_Data.GetStringSQLValue(obj.ProposalDescr) & ", " & _
            "ProposalPriceFormula = " & WC_Data.GetStringSQLValue(obj.ProposalPriceFormula) & ", " & _
            "ProposalRenewalFormula = " & WC_Data.GetStringSQLValue(obj.ProposalRenewalFormula) & ", " & _
            "AgreementDescr = " & WC_Data.GetStringSQLValue(obj.AgreementDescr) & ", " & _
            "ProposalURL = " & WC_Data.GetStringSQLValue(obj.ProposalURL) & ", " & _
            "AgreementURL = " & WC_Data.GetStringSQLValue(obj.AgreementURL) & ", " & _
            "AccountingPackageID = " & obj.AccountingPackageID.ToString & ", " & _
            "PercentNotToDefer = " & obj.PercentNotToDefer.ToString & ", " & _
            "RevenueGroupID = " & obj.RevenueGroupID.ToString & ", " & _
            "ClassTypeID = " & obj.ClassTypeID.ToString & ", " & _
            "QboClassId = " & WC_Data.GetStringSQLValue(obj.QboClassId) & ", " & _
            "DefaultServicePeriodDays = " & obj.DefaultServicePeriodDays.ToString & _
            "Where ItemNum = " & obj.ItemNum.ToString
            Dim db As New WC_Data("")
            ' As in Insert, the supplied connection and transaction are used when present, so the
            ' update joins the caller's transaction.
            If TransactionConnection IsNot Nothing Then
                db.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                db.ExecuteUpdateCommand(strSQL)
            End If
            db.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Removes the item's external map entries through DeleteObjectsRelatedToRevenueItemNum, then
    ''' deletes the RevenueItems row with that ItemNum.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_RevenueItem, Optional ByVal TransactionConnection As System.Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            ' The related-map removal runs under the TransactionConnection and TransactionObject
            ' that this manager holds from its base class, not the parameters passed to Delete.
            DeleteObjectsRelatedToRevenueItemNum(obj.ItemNum)

            Dim strSQL As String = "Delete From RevenueItems Where ItemNum = " & obj.ItemNum.ToString
            Dim db As New WC_Data("")
            ' With a supplied connection, the row deletion joins the caller's transaction.
            If TransactionConnection IsNot Nothing Then
                db.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                db.ExecuteDeleteCommand(strSQL)
            End If
            db.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Overload that works from the item's ItemNum.
    ''' </summary>
    Public Sub DeleteObjectsRelatedToRevenueItem(ByVal RevenueItem As WC_RevenueItem)
        DeleteObjectsRelatedToRevenueItemNum(RevenueItem.ItemNum)
    End Sub

    ''' <summary>
    ''' Looks up the item's department and location maps first, then deletes each one found. An item
    ''' with neither map leaves nothing to delete, and the call makes no writes.
    ''' </summary>
    Public Sub DeleteObjectsRelatedToRevenueItemNum(ByVal RevenueItemNum As Integer)
        Dim ExternalSystemMapMgr As New WC_ExternalSystemMapManager

        Dim ExternalReferenceToIntacctDepartment = GetExternalReferenceToIntacctDepartmentForRevenueItemNum(RevenueItemNum)
        Dim ExternalReferenceToIntacctLocation = GetExternalReferenceToIntacctLocationForRevenueItemNum(RevenueItemNum)

        ' The map manager is given this manager's transaction pair so that its deletes use the
        ' same connection and transaction when those are set.
        ExternalSystemMapMgr.TransactionConnection = MyBase.TransactionConnection
        ExternalSystemMapMgr.TransactionObject = MyBase.TransactionObject

        If ExternalReferenceToIntacctDepartment IsNot Nothing Then
            ExternalSystemMapMgr.Delete(ExternalReferenceToIntacctDepartment)
        End If

        If ExternalReferenceToIntacctLocation IsNot Nothing Then
            ExternalSystemMapMgr.Delete(ExternalReferenceToIntacctLocation)
        End If
    End Sub

    ''' <summary>
    ''' Overload that passes the item's ItemNum on.
    ''' </summary>
    Public Sub SaveIntacctDepartmentIDForRevenueItem(ByVal RevenueItem As WC_RevenueItem, ByVal DepartmentID As String)
        SaveIntacctDepartmentIDForRevenueItemNum(RevenueItem.ItemNum, DepartmentID)
    End Sub

    ''' <summary>
    ''' Upserts the item's department map. If
    ''' GetExternalReferenceToIntacctDepartmentForRevenueItemNum finds one, only its ExternalID is
    ''' changed and saved; otherwise a new map is built and inserted. For example, item 42 with no
    ''' map gets a new entry with WCID 42, WCIDType RevenueItem, ExternalIDType IntacctDepartment
    ''' and the given DepartmentID.
    ''' </summary>
    Public Sub SaveIntacctDepartmentIDForRevenueItemNum(ByVal RevenueItemNum As Integer, ByVal DepartmentID As String)
        ' Unlike in DeleteObjectsRelatedToRevenueItemNum, no transaction pair is copied onto this
        ' map manager.
        Dim ExternalSystemMapMgr As New WC_ExternalSystemMapManager
        Dim ExternalDepartment = GetExternalReferenceToIntacctDepartmentForRevenueItemNum(RevenueItemNum)
        If ExternalDepartment IsNot Nothing Then
            ExternalDepartment.ExternalID = DepartmentID
            ExternalSystemMapMgr.Update(ExternalDepartment)
        Else
            ExternalDepartment = New WC_ExternalSystemMap
            ExternalDepartment.ExternalID = DepartmentID
            ' Both type fields are set because the lookup filters on WCIDType and ExternalIDType;
            ' without them the later lookup would not find this entry, and the next save would
            ' insert a second one.
            ExternalDepartment.ExternalIDType = WC_ExternalSystemMap.ExternalIDTypeEnum.IntacctDepartment
            ExternalDepartment.WCID = RevenueItemNum
            ExternalDepartment.WCIDType = WC_ExternalSystemMap.WCIDTypeEnum.RevenueItem
            ExternalSystemMapMgr.Insert(ExternalDepartment)
        End If
    End Sub

    Public Sub SaveIntacctLocationIDForRevenueItem(ByVal RevenueItem As WC_RevenueItem, ByVal LocationID As String)
        SaveIntacctLocationIDForRevenueItemNum(RevenueItem.ItemNum, LocationID)
    End Sub

    ''' <summary>
    ''' The same upsert as the department version, but for the location map; ExternalIDType
    ''' IntacctLocation keeps it apart from the department entry for the same item.
    ''' </summary>
    Public Sub SaveIntacctLocationIDForRevenueItemNum(ByVal RevenueItemNum As Integer, ByVal LocationID As String)
        Dim ExternalSystemMapMgr As New WC_ExternalSystemMapManager
        Dim ExternalLocation = GetExternalReferenceToIntacctLocationForRevenueItemNum(RevenueItemNum)
        If ExternalLocation IsNot Nothing Then
            ExternalLocation.ExternalID = LocationID
            ExternalSystemMapMgr.Update(ExternalLocation)
        Else
            ExternalLocation = New WC_ExternalSystemMap
            ExternalLocation.ExternalID = LocationID
            ExternalLocation.ExternalIDType = WC_ExternalSystemMap.ExternalIDTypeEnum.IntacctLocation
            ExternalLocation.WCID = RevenueItemNum
            ExternalLocation.WCIDType = WC_ExternalSystemMap.WCIDTypeEnum.RevenueItem
            ExternalSystemMapMgr.Insert(ExternalLocation)
        End If
    End Sub

    ''' <summary>
    ''' Saves a whole list in one transaction. Each item is inserted, updated or deleted on the same
    ''' connection and transaction, the transaction is committed once at the end, and only then are
    ''' all items marked Unchanged. If a step throws, WC_SQLTransaction.RollBackTransaction receives
    ''' the transaction and the exception, and the item states stay as they were.
    ''' </summary>
    Public Overloads Sub Save(ByVal objCollection As List(Of WC_RevenueItem))
        Dim db As New WC_Data("")
        db.Connection.Open()
        ' The transaction is begun on the opened connection before the loop, because each Insert,
        ' Update and Delete below is handed both db.Connection and SQLTransObject.
        Dim SQLTransObject As SqlClient.SqlTransaction = db.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            For Each obj As WC_RevenueItem In objCollection
                ' An item with ItemNum 0 has no stored row, so it is forced to Added whatever its
                ' state; an item marked Modified or Removed with ItemNum 0 is therefore inserted.
                If obj.ItemNum = 0 Then obj.ObjectCollectionState = WC_RevenueItem.WC_ObjectCollectionState.Added
                ' An item in a state other than Added, Modified or Removed matches no case and is
                ' not written, though it is still marked Unchanged after the commit.
                Select Case obj.ObjectCollectionState
                    Case WC_RevenueItem.WC_ObjectCollectionState.Added
                        Insert(obj, db.Connection, SQLTransObject)
                    Case WC_RevenueItem.WC_ObjectCollectionState.Modified
                        Update(obj, db.Connection, SQLTransObject)
                    Case WC_RevenueItem.WC_ObjectCollectionState.Removed
                        Delete(obj, db.Connection, SQLTransObject)
                End Select
            Next

            SQLTransObject.Commit()

            ' States are reset only after Commit, so a failed save leaves each item's pending
            ' state in place and the list can be saved again.
            For Each obj As WC_RevenueItem In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            WC_SQLTransaction.RollBackTransaction(SQLTransObject, ex)
        Finally
            ' The data layer is disposed whether the commit or the rollback ran.
            db.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Loads the items whose ItemNum is in ItemNums with one IN query. Rows come back in the order
    ''' the database returns, not the order of ItemNums, and a number with no row is simply missing
    ''' from the result.
    ''' </summary>
    Public Function GetRevenueItemsList(ByVal ItemNums As List(Of Integer)) As List(Of WC_RevenueItem)
        Dim ObjectCollection As New List(Of WC_RevenueItem)
        Dim db As New WC_Data("")
        Try
            ' An empty list returns an empty collection without querying, since IN with an empty
            ' list is not valid SQL.
            If ItemNums.Count > 0 Then
                Dim strSQL As String = "Select * From RevenueItems Where ItemNum in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ItemNums) & ")"
                db.OpenDataReader(strSQL)
                Do While db.DataReader.Read
                    Dim obj = New WC_RevenueItem
                    ' Each row gets a fresh object. The original-values call follows the mapping,
                    ' so it sees the loaded values.
                    MapDataReaderToObject(db.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    ObjectCollection.Add(obj)
                Loop
                db.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try

        Return ObjectCollection
    End Function
    ''' <summary>
    ''' Wraps GetRevenueItemsList with a one-element list and returns the first match. When no row
    ''' has that number, the result is the newly constructed WC_RevenueItem rather than Nothing, so
    ''' testing for Nothing does not detect a missing item.
    ''' </summary>
    Public Function GetRevenueItem(ByVal ItemNum As Integer) As WC_RevenueItem
        Dim obj As New WC_RevenueItem
        Dim lst As New List(Of WC_RevenueItem)
        Dim db As New WC_Data("")
        Try
            Dim lstItemNums As New List(Of Integer)
            lstItemNums.Add(ItemNum)
            lst = GetRevenueItemsList(lstItemNums)
            If lst.Count > 0 Then
                obj = lst.Item(0)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try

        Return obj
    End Function
    ''' <summary>
    ''' Counts the rows whose ItemName equals the trimmed input, passed as a parameter, so the name
    ''' is never written into the SQL text. The ItemName &lt;&gt; '' condition stops blank names
    ''' from matching: a name of only spaces trims to an empty string, the count is 0 and the result
    ''' is False. A Nothing ItemName throws on Trim.
    ''' </summary>
    Public Function RevenueItemNameExists(ByVal ItemName As String) As Boolean
        Dim ItemNameExists As Boolean = False
        Dim lstOfRevenueItems As New List(Of WC_RevenueItem)
        Dim db As WC_Data = InitializeDataAccessLayer()
        Try
            Dim strSQL As String = "Select Count(*) From RevenueItems Where ItemName <> '' And ItemName = @ItemName"
            db.AddParameterToSQLCommand("@ItemName", SqlDbType.NVarChar)
            db.SetSQLCommandParameterValue("@ItemName", ItemName.Trim)
            ' The scalar is the count, converted to Integer; any count above 0 means the name is
            ' already in use.
            If CType(db.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType), Integer) > 0 Then
                ItemNameExists = True
            End If
        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try
        Return ItemNameExists
    End Function
    ''' <summary>
    ''' Finds the ItemNum for the trimmed name with a parameterised query, then loads the full item
    ''' through GetRevenueItem in a second query. If several rows share the name, the scalar takes
    ''' the first row returned, in an order the query does not fix.
    ''' </summary>
    Public Function GetRevenueItemFromItemName(ByVal ItemName As String) As WC_RevenueItem
        Dim obj As New WC_RevenueItem
        Dim lstofRevenueitems As New List(Of WC_RevenueItem)
        Dim db As WC_Data = InitializeDataAccessLayer()
        Try
            Dim strSQL As String = "Select ItemNum From RevenueItems Where ItemName <> '' And ItemName = @ItemName"
            db.AddParameterToSQLCommand("@ItemName", SqlDbType.NVarChar)
            db.SetSQLCommandParameterValue("@ItemName", ItemName.Trim)
            Dim ItemExists As Integer = CType(db.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType), Integer)
            ' Only a positive number triggers the load; otherwise the WC_RevenueItem constructed
            ' at the top is returned, as in GetRevenueItem.
            If ItemExists > 0 Then
                obj = GetRevenueItem(ItemExists)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try
        Return obj
    End Function
    ''' <summary>
    ''' Runs the same IN query as GetRevenueItemsList but fills a DataTable through WC_Data's data
    ''' adapter, taking the table's columns from the result set. An empty ItemNums gives a table
    ''' with no columns and no rows.
    ''' </summary>
    Public Function GetRevenueItemsDataTable(ByVal ItemNums As List(Of Integer)) As DataTable
        Dim db As New WC_Data("")
        Dim dt As New DataTable

        Try
            If ItemNums.Count > 0 Then
                Dim strSQL As String = "Select * From RevenueItems Where ItemNum in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ItemNums) & ")"
                db.GetDataAdapter(strSQL).Fill(dt)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try

        Return dt
    End Function

    ''' <summary>
    ''' Single-item form of GetRevenueItemsDataTable; the table holds only the rows with that
    ''' ItemNum.
    ''' </summary>
    Public Function GetRevenueItemDataTable(ByVal ItemNum As Integer) As DataTable
        Dim obj As New WC_RevenueItem
        Dim dt As New DataTable
        Dim db As New WC_Data("")
        Try
            Dim lstItemNums As New List(Of Integer)
            lstItemNums.Add(ItemNum)
            dt = GetRevenueItemsDataTable(lstItemNums)

        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try

        Return dt
    End Function

    ''' <summary>
    ''' Returns every row with Inactive = 0. Unless AlphabeticalList is True, the order is whatever
    ''' the database returns.
    ''' </summary>
    Public Function GetActiveRevenueItems(Optional ByVal AlphabeticalList As Boolean = False) As List(Of WC_RevenueItem)
        Dim ObjectCollection As New List(Of WC_RevenueItem)
        Dim db As New WC_Data("")
        Try
            Dim strSQL As String = "Select * From RevenueItems Where Inactive = 0"
            ' ORDER BY goes after the WHERE clause, so the appended text keeps the statement
            ' valid.
            If AlphabeticalList = True Then strSQL &= " Order By ItemName ASC"

            db.OpenDataReader(strSQL)
            Do While db.DataReader.Read
                Dim obj = New WC_RevenueItem
                MapDataReaderToObject(db.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                ObjectCollection.Add(obj)
            Loop
            db.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try

        Return ObjectCollection
    End Function

    ''' <summary>
    ''' Same as GetActiveRevenueItems with an extra AccountingPackageID filter; the integer is
    ''' written into the SQL with ToString.
    ''' </summary>
    Public Function GetActiveRevenueItemsByAccountingPackage(ByVal AccountingPackageID As Integer, Optional ByVal AlphabeticalList As Boolean = False) As List(Of WC_RevenueItem)
        Dim ObjectCollection As New List(Of WC_RevenueItem)
        Dim db As New WC_Data("")
        Try
            Dim strSQL As String = "Select * From RevenueItems Where Inactive = 0 and AccountingPackageID = " & AccountingPackageID.ToString
            If AlphabeticalList = True Then strSQL &= " Order By ItemName ASC"

            db.OpenDataReader(strSQL)
            Do While db.DataReader.Read
                Dim obj = New WC_RevenueItem
                MapDataReaderToObject(db.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                ObjectCollection.Add(obj)
            Loop
            db.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try

        Return ObjectCollection
    End Function


    ''' <summary>
    ''' Returns active items with DuesType = 1. GetActiveNonDuesTypeRevenueItems returns those with
    ''' DuesType = 0, so together the two cover every active row whose DuesType is 0 or 1; a NULL
    ''' DuesType appears in neither.
    ''' </summary>
    Public Function GetActiveDuesTypeRevenueItems() As List(Of WC_RevenueItem)
        Dim ObjectCollection As New List(Of WC_RevenueItem)
        Dim db As New WC_Data("")
        Try
            Dim strSQL As String = "Select * From RevenueItems Where Inactive = 0 and DuesType = 1"
            db.OpenDataReader(strSQL)
            Do While db.DataReader.Read
                Dim obj = New WC_RevenueItem
                MapDataReaderToObject(db.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                ObjectCollection.Add(obj)
            Loop
            db.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try

        Return ObjectCollection
    End Function

    Public Function GetActiveNonDuesTypeRevenueItems() As List(Of WC_RevenueItem)
        Dim ObjectCollection As New List(Of WC_RevenueItem)
        Dim db As New WC_Data("")
        Try
            Dim strSQL As String = "Select * From RevenueItems Where Inactive = 0 and DuesType = 0"
            db.OpenDataReader(strSQL)
            Do While db.DataReader.Read
                Dim obj = New WC_RevenueItem
                MapDataReaderToObject(db.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                ObjectCollection.Add(obj)
            Loop
            db.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try

        Return ObjectCollection
    End Function

    ''' <summary>
    ''' Follows RevenueItemTaxItems from a taxable item to its tax items: the subquery picks each
    ''' TaxItemNum linked to the given ItemNum, and the outer query keeps only the linked items that
    ''' are active and marked TaxType = 1. An empty ConnectionString falls back to the manager's own
    ''' ConnectionString.
    ''' </summary>
    Public Function GetTaxRevenueItemsForTaxableRevenueItem(ByVal RevenueItem As Integer, Optional ByVal ConnectionString As String = "") As List(Of WC_RevenueItem)
        Dim ObjectCollection As New List(Of WC_RevenueItem)

        Dim db As WC_Data
        If ConnectionString <> "" Then
            db = InitializeDataAccessLayer(ConnectionString)
        Else
            db = InitializeDataAccessLayer(Me.ConnectionString)
        End If

        Try
            ' Because the link table is read through IN, a tax item linked twice to the same item
            ' still appears once.
            Dim strSQL As String = "Select * From RevenueItems Where Inactive = 0 And TaxType = 1 And ItemNum In (Select TaxItemNum From RevenueItemTaxItems Where ItemNum = " & RevenueItem.ToString & ")"
            db.OpenDataReader(strSQL)
            Do While db.DataReader.Read
                Dim obj = New WC_RevenueItem
                MapDataReaderToObject(db.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                ObjectCollection.Add(obj)
            Loop
            db.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try

        Return ObjectCollection
    End Function

    ''' <summary>
    ''' The reverse of GetTaxRevenueItemsForTaxableRevenueItem: returns active items with Taxable =
    ''' 1 that RevenueItemTaxItems links to any of the given tax items. If tax items 5 and 6 are
    ''' both linked to item 10, passing 5 and 6 returns item 10 once. An empty list returns an empty
    ''' collection without a query.
    ''' </summary>
    Public Function GetTaxableRevenueItemsForTaxRevenueItem(ByVal lstTaxRIs As List(Of Integer)) As List(Of WC_RevenueItem)
        Dim ObjectCollection As New List(Of WC_RevenueItem)
        Dim db As New WC_Data("")

        Try
            If lstTaxRIs.Count > 0 Then
                Dim strSQL As String = "Select * From RevenueItems Where Inactive = 0 And Taxable = 1 And ItemNum In (Select ItemNum From RevenueItemTaxItems Where TaxItemNum in (" & WC_ListHelper.ConvertListToCommaSeperatedString(lstTaxRIs) & "))"
                db.OpenDataReader(strSQL)
                Do While db.DataReader.Read
                    Dim obj = New WC_RevenueItem
                    MapDataReaderToObject(db.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    ObjectCollection.Add(obj)
                Loop
                db.CloseDataReader()
            End If

        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try

        Return ObjectCollection
    End Function

    ''' <summary>
    ''' Returns active items whose name contains SMB anywhere, since LIKE '%SMB%' matches a
    ''' substring; whether case matters depends on the column's collation.
    ''' </summary>
    Public Function GetSMBRevenueItems() As List(Of WC_RevenueItem)
        Dim obj As New WC_RevenueItem
        Dim ObjectCollection As New List(Of WC_RevenueItem)
        Dim db As New WC_Data("")
        Try
            Dim strSQL As String = "Select * From RevenueItems Where Inactive = 0 And ItemName Like '%SMB%'"
            db.OpenDataReader(strSQL)
            Do While db.DataReader.Read
                obj = New WC_RevenueItem
                MapDataReaderToObject(db.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                ObjectCollection.Add(obj)
            Loop
            db.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try

        Return ObjectCollection
    End Function

    ''' <summary>
    ''' Shared, so it needs no manager instance; it builds its own WC_Data and uses ConnectionString
    ''' when one is given. Returns the DeferredRevenue value of the row with that ItemNum, or False
    ''' when no row matches, because Deferred keeps its Boolean default. SqlDataReader.GetBoolean
    ''' throws when the column is NULL.
    ''' </summary>
    Public Shared Function IsRevenueItemDeferred(ByVal RevenueItem As Integer, Optional ByVal ConnectionString As String = "") As Boolean
        Dim Deferred As Boolean
        Dim db As WC_Data
        If ConnectionString <> "" Then
            db = New WC_Data(ConnectionString)
        Else
            db = New WC_Data("")
        End If

        Try
            Dim strSQL As String = "Select DeferredRevenue From RevenueItems Where ItemNum = " & RevenueItem.ToString
            db.OpenDataReader(strSQL)
            ' If more than one row came back, the last row read would decide the result.
            Do While db.DataReader.Read
                Deferred = db.DataReader.GetBoolean(0)
            Loop
            db.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try
        Return Deferred
    End Function

    Public Function GetExternalReferenceToIntacctDepartmentForRevenueItem(ByVal RevenueItem As WC_RevenueItem) As WC_ExternalSystemMap
        Return GetExternalReferenceToIntacctDepartmentForRevenueItemNum(RevenueItem.ItemNum)
    End Function

    ''' <summary>
    ''' Asks WC_ExternalSystemMapManager for maps with WCID equal to the item number, WCIDType
    ''' RevenueItem and ExternalIDType IntacctDepartment, and returns the first one. It returns
    ''' Nothing when the call gives Nothing or an empty list, and the save and delete methods above
    ''' use that Nothing to choose between insert and update.
    ''' </summary>
    Public Function GetExternalReferenceToIntacctDepartmentForRevenueItemNum(ByVal RevenueItemNum As Integer) As WC_ExternalSystemMap
        Dim ExternalSystemMapMgr As New WC_ExternalSystemMapManager
        Dim ExternalReferences As List(Of WC_ExternalSystemMap) = ExternalSystemMapMgr.GetExternalSystemMapsFromWCIDs(New List(Of Integer) From {RevenueItemNum}, WC_ExternalSystemMap.WCIDTypeEnum.RevenueItem, WC_ExternalSystemMap.ExternalIDTypeEnum.IntacctDepartment)
        Dim ExternalReference As WC_ExternalSystemMap = Nothing
        ' Nothing is checked before Count, so an absent result does not throw.
        If ExternalReferences IsNot Nothing AndAlso ExternalReferences.Count > 0 Then
            ExternalReference = ExternalReferences(0)
        End If
        Return ExternalReference
    End Function

    Public Function GetExternalReferenceToIntacctLocationForRevenueItem(ByVal RevenueItem As WC_RevenueItem) As WC_ExternalSystemMap
        Return GetExternalReferenceToIntacctLocationForRevenueItemNum(RevenueItem.ItemNum)
    End Function

    ''' <summary>
    ''' The same lookup as the department version, with ExternalIDType IntacctLocation.
    ''' </summary>
    Public Function GetExternalReferenceToIntacctLocationForRevenueItemNum(ByVal RevenueItemNum As Integer) As WC_ExternalSystemMap
        Dim ExternalSystemMapMgr As New WC_ExternalSystemMapManager
        Dim ExternalReferences As List(Of WC_ExternalSystemMap) = ExternalSystemMapMgr.GetExternalSystemMapsFromWCIDs(New List(Of Integer) From {RevenueItemNum}, WC_ExternalSystemMap.WCIDTypeEnum.RevenueItem, WC_ExternalSystemMap.ExternalIDTypeEnum.IntacctLocation)
        Dim ExternalReference As WC_ExternalSystemMap = Nothing
        If ExternalReferences IsNot Nothing AndAlso ExternalReferences.Count > 0 Then
            ExternalReference = ExternalReferences(0)
        End If
        Return ExternalReference
    End Function
    ''' <summary>
    ''' Copies each known column into obj only when the reader has it, so a query that selects fewer
    ''' columns leaves the other properties untouched. The two external references come last because
    ''' their lookups use obj.ItemNum, which must already be mapped. Each enabled lookup runs a
    ''' separate query for every row while the caller's reader is still open.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As System.Data.SqlClient.SqlDataReader, ByVal obj As WC_RevenueItem)
        If WC_Data.DataReaderHasColumn("ItemNum", DataReader) = True Then obj.ItemNum = WC_Data.GetDataReaderItemValue("ItemNum", DataReader)
        If WC_Data.DataReaderHasColumn("ItemName", DataReader) = True Then obj.ItemName = WC_Data.GetDataReaderItemValue("ItemName", DataReader)
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then obj.Descr = WC_Data.GetDataReaderItemValue("Descr", DataReader)
        If WC_Data.DataReaderHasColumn("UnitPrice", DataReader) = True Then obj.UnitPrice = WC_Data.GetDataReaderItemValue("UnitPrice", DataReader)
        If WC_Data.DataReaderHasColumn("Taxable", DataReader) = True Then obj.Taxable = WC_Data.GetDataReaderItemValue("Taxable", DataReader)
        If WC_Data.DataReaderHasColumn("BasePrice", DataReader) = True Then obj.BasePrice = WC_Data.GetDataReaderItemValue("BasePrice", DataReader)
        If WC_Data.DataReaderHasColumn("FlatFee", DataReader) = True Then obj.FlatFee = WC_Data.GetDataReaderItemValue("FlatFee", DataReader)
        If WC_Data.DataReaderHasColumn("GLAccountNum", DataReader) = True Then obj.GLAccountNum = WC_Data.GetDataReaderItemValue("GLAccountNum", DataReader)
        If WC_Data.DataReaderHasColumn("NormalBalance", DataReader) = True Then obj.NormalBalance = WC_Data.GetDataReaderItemValue("NormalBalance", DataReader)
        If WC_Data.DataReaderHasColumn("DuesType", DataReader) = True Then obj.DuesType = WC_Data.GetDataReaderItemValue("DuesType", DataReader)
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then obj.DateCreated = WC_Data.GetDataReaderItemValue("DateCreated", DataReader)
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then obj.DateChanged = WC_Data.GetDataReaderItemValue("DateChanged", DataReader)
        If WC_Data.DataReaderHasColumn("DeferredRevenue", DataReader) = True Then obj.DeferredRevenue = WC_Data.GetDataReaderItemValue("DeferredRevenue", DataReader)
        If WC_Data.DataReaderHasColumn("DebitAccount", DataReader) = True Then obj.DebitAccount = WC_Data.GetDataReaderItemValue("DebitAccount", DataReader)
        If WC_Data.DataReaderHasColumn("CreditAccount", DataReader) = True Then obj.CreditAccount = WC_Data.GetDataReaderItemValue("CreditAccount", DataReader)
        If WC_Data.DataReaderHasColumn("CashBasis", DataReader) = True Then obj.CashBasis = WC_Data.GetDataReaderItemValue("CashBasis", DataReader)
        If WC_Data.DataReaderHasColumn("TaxType", DataReader) = True Then obj.TaxType = WC_Data.GetDataReaderItemValue("TaxType", DataReader)
        If WC_Data.DataReaderHasColumn("TaxPercent", DataReader) = True Then obj.TaxPercent = WC_Data.GetDataReaderItemValue("TaxPercent", DataReader)
        If WC_Data.DataReaderHasColumn("TaxFlatAmount", DataReader) = True Then obj.TaxFlatAmount = WC_Data.GetDataReaderItemValue("TaxFlatAmount", DataReader)
        If WC_Data.DataReaderHasColumn("Inactive", DataReader) = True Then obj.Inactive = WC_Data.GetDataReaderItemValue("Inactive", DataReader)
        If WC_Data.DataReaderHasColumn("Pledge", DataReader) = True Then obj.Pledge = WC_Data.GetDataReaderItemValue("Pledge", DataReader)
        If WC_Data.DataReaderHasColumn("ProposalDescr", DataReader) = True Then obj.ProposalDescr = WC_Data.GetDataReaderItemValue("ProposalDescr", DataReader)
        If WC_Data.DataReaderHasColumn("ProposalPriceFormula", DataReader) = True Then obj.ProposalPriceFormula = WC_Data.GetDataReaderItemValue("ProposalPriceFormula", DataReader)
        If WC_Data.DataReaderHasColumn("ProposalRenewalFormula", DataReader) = True Then obj.ProposalRenewalFormula = WC_Data.GetDataReaderItemValue("ProposalRenewalFormula", DataReader)
        If WC_Data.DataReaderHasColumn("AgreementDescr", DataReader) = True Then obj.AgreementDescr = WC_Data.GetDataReaderItemValue("AgreementDescr", DataReader)
        If WC_Data.DataReaderHasColumn("ProposalURL", DataReader) = True Then obj.ProposalURL = WC_Data.GetDataReaderItemValue("ProposalURL", DataReader)
        If WC_Data.DataReaderHasColumn("AgreementURL", DataReader) = True Then obj.AgreementURL = WC_Data.GetDataReaderItemValue("AgreementURL", DataReader)
        If WC_Data.DataReaderHasColumn("AccountingPackageID", DataReader) = True Then obj.AccountingPackageID = WC_Data.GetDataReaderItemValue("AccountingPackageID", DataReader)
        If WC_Data.DataReaderHasColumn("PercentNotToDefer", DataReader) = True Then obj.PercentNotToDefer = WC_Data.GetDataReaderItemValue("PercentNotToDefer", DataReader)
        If WC_Data.DataReaderHasColumn("RevenueGroupID", DataReader) = True Then obj.RevenueGroupID = WC_Data.GetDataReaderItemValue("RevenueGroupID", DataReader)
        If WC_Data.DataReaderHasColumn("ClassTypeID", DataReader) = True Then obj.ClassTypeID = WC_Data.GetDataReaderItemValue("ClassTypeID", DataReader)
        If WC_Data.DataReaderHasColumn("QboClassId", DataReader) = True Then obj.QboClassId = WC_Data.GetDataReaderItemValue("QboClassId", DataReader)
        If WC_Data.DataReaderHasColumn("DefaultServicePeriodDays", DataReader) = True Then obj.DefaultServicePeriodDays = WC_Data.GetDataReaderItemValue("DefaultServicePeriodDays", DataReader)

        ' Off by default; turning it on adds a department map lookup for every row read by any of
        ' the list methods.
        If IncludeExternalReferenceToIntacctDepartmentInDataMapping = True Then
            obj.ExternalReferenceToIntacctDepartment = GetExternalReferenceToIntacctDepartmentForRevenueItem(obj)
        End If

        ' Off by default; when on, each mapped row also gets its location map, or Nothing if it
        ' has none.
        If IncludeExternalReferenceToIntacctLocationInDataMapping = True Then
            obj.ExternalReferenceToIntacctLocation = GetExternalReferenceToIntacctLocationForRevenueItem(obj)
        End If
    End Sub

    ''' <summary>
    ''' Backing field; False unless the caller sets the property before a read.
    ''' </summary>
    Private mbol_IncludeExternalReferenceToIntacctDepartmentInDataMapping As Boolean = False
    Public Property IncludeExternalReferenceToIntacctDepartmentInDataMapping As Boolean
        Get
            Return mbol_IncludeExternalReferenceToIntacctDepartmentInDataMapping
        End Get
        Set(value As Boolean)
            mbol_IncludeExternalReferenceToIntacctDepartmentInDataMapping = value
        End Set
    End Property

    ''' <summary>
    ''' Backing field for the location flag; False unless the caller sets it before a read.
    ''' </summary>
    Private mbol_IncludeExternalReferenceIntacctLocationInDataMapping As Boolean = False
    Public Property IncludeExternalReferenceToIntacctLocationInDataMapping As Boolean
        Get
            Return mbol_IncludeExternalReferenceIntacctLocationInDataMapping
        End Get
        Set(value As Boolean)
            mbol_IncludeExternalReferenceIntacctLocationInDataMapping = value
        End Set
    End Property

End Class
